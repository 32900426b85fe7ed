''' <summary>
''' Each job through Form1 as the program joins it, behind the licence check: Form1 is created
''' without being shown, so Form1_Load does not run, and its Private members are reached by
''' reflection.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' A name that matches no non-public instance method gives a null MethodInfo, and an exception
    ''' inside the method reaches the caller wrapped in a TargetInvocationException.
    ''' </summary>
    Private Shared Function Run(ByVal form As Form1, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
    End Function

    Private Shared Function Find(ByVal form As Form1, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ' An LFP row for each "bates,flag" pair, in CRLF lines.
    Private Shared Function Lfp(ByVal rows() As String) As String
        ' For example "0001,D" becomes "IM,0001,D,0,@VOL1;IMAGES;IMG.TIF;2", so field 1 holds the
        ' Bates number and field 2 the flag that the conversion tests vary.
        Return String.Concat(rows.Select(Function(r) "IM," & r & ",0,@VOL1;IMAGES;IMG.TIF;2" & vbCrLf))
    End Function

    ' Writes the rows as vol1.lfp in one folder, loads and converts it through Form1 from another
    ' folder, and returns the lines of the Bates file written there.
    Private Shared Function Convert(ByVal form As Form1, ByVal ParamArray rows() As String) As String()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim outFolder As String = Path.Combine(folder, "out")
        Directory.CreateDirectory(outFolder)
        Dim lfpFile As String = Path.Combine(folder, "vol1.lfp")
        File.WriteAllText(lfpFile, Lfp(rows), Encoding.Default)
        ' Form1 writes its Bates file into the current directory, so the test switches to
        ' outFolder and restores the old directory in Finally, even when the conversion throws.
        Dim cwd As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = outFolder
            ' Form1_Load never runs here, so the status bar is set up by hand before the
            ' conversion writes to its panels and progress bar.
            Run(form, "InitializeStatusBar")
            Find(form, "cbofile").Text = lfpFile
            Run(form, "readfile", lfpFile)
            Run(form, "Button2_Click", Nothing, EventArgs.Empty)
            ' The output name is "Bates" followed by the input file name; if the conversion wrote
            ' nothing, this throws FileNotFoundException.
            Return File.ReadAllLines(Path.Combine(outFolder, "Batesvol1.lfp"), Encoding.Default)
        Finally
            Environment.CurrentDirectory = cwd
            Directory.Delete(folder, True)
        End Try
    End Function

    ' Calls a handler that shows modal message boxes, closes each one as it opens, and returns
    ' their captions.
    Private Shared Function Answering(ByVal handler As Action) As List(Of String)
        Dim captions As New List(Of String)
        ' A Windows Forms timer ticks through whichever message loop is running, including a modal
        ' box's own, and Using disposes it once the handler returns.
        Using closer As New Timer() With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            captions.Add(box.Text)
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            handler()
        End Using
        Return captions
    End Function

    <Fact>
    Public Sub ReadfileLoadsGridOfCrlfFileEndingInBlankLines()
        Dim lfpFile As String = Path.GetTempFileName()
        File.WriteAllText(lfpFile, Lfp({"0001,D", "0002, "}) & vbCrLf & vbCrLf, Encoding.Default)
        Dim grid As String(,) = Run(New Form1(), "readfile", lfpFile)
        File.Delete(lfpFile)

        ' An upper bound of 1 means two rows: the two trailing blank lines add none, while the
        ' single-space flag of the second row is kept as is.
        Assert.Equal(1, grid.GetUpperBound(0))
        Assert.Equal("IM", grid(0, 0))
        Assert.Equal("0001", grid(0, 1))
        Assert.Equal("D", grid(0, 2))
        Assert.Equal("0002", grid(1, 1))
        Assert.Equal(" ", grid(1, 2))
        Assert.Equal("@VOL1;IMAGES;IMG.TIF;2", grid(1, 4))
    End Sub

    <Fact>
    Public Sub ConvertWritesDocumentAndAttachmentRanges()
        Dim form As New Form1()
        ' A D flag starts a document and its attachment family, C starts a further document in
        ' that family, and a blank continues the current one: 0001-0002 and 0003-0004 share the
        ' family 0001-0004, and 0005 stands alone.
        Dim lines() As String = Convert(form, "0001,D", "0002, ", "0003,C", "0004, ", "0005,D")

        Assert.Equal({"""Begbates"",""Endbates"",""Begattach"",""Endattach""",
                      """0001"",""0002"",""0001"",""0004""",
                      """0003"",""0004"",""0001"",""0004""",
                      """0005"",""0005"",""0005"",""0005"""}, lines)
        Assert.Equal("Finish", form.StatusBar.Panels(0).Text)
        Assert.Equal(form.StatusBar.progressBar.Maximum, form.StatusBar.progressBar.Value)
    End Sub

    <Fact>
    Public Sub FailedLoadOfNewFileLeavesNothingToConvert()
        Dim form As New Form1()
        ' The second row has an extra field; two boxes appear, the first without a caption, no
        ' Bates file is written, and reading it throws.
        Dim captions As List(Of String) = Answering(Sub() Assert.Throws(Of FileNotFoundException)(Function() Convert(form, "0001,D", "0002, ,extra")))

        Assert.Equal({"", "Error"}, captions)
    End Sub

    <Fact>
    Public Sub FirstRowWithoutDocumentFlagStopsConversionAndWatcher()
        ' A blank and a C flag on the first row are both refused, with a Validation box and the
        ' folder watcher switched off.
        For Each flag As String In {" ", "C"}
            Dim form As New Form1()
            Dim captions As List(Of String) = Answering(Sub() Convert(form, "0001," & flag, "0002,D"))

            Assert.Equal({"Validation"}, captions)
            Assert.False(form.watchmerge.EnableRaisingEvents)
        Next
    End Sub

    <Fact>
    Public Sub AttachmentsInBlankLeavesRangeOfDocumentWithoutAttachmentsEmpty()
        Dim form As New Form1()
        CType(Find(form, "CheckBox1"), CheckBox).Checked = True
        Dim lines() As String = Convert(form, "0001,D", "0002, ", "0003,D")

        ' With CheckBox1 checked, a document whose family holds no C row gets empty Begattach and
        ' Endattach fields; Skip(1) drops the header line.
        Assert.Equal({"""0001"",""0002"","""",""""", """0003"",""0003"","""","""""}, lines.Skip(1))
    End Sub

    <Fact>
    Public Sub DelimiterChoiceSetsQuotesAndSeparators()
        Dim styles = {New With {.Radio = "RadioButton1", .Rbg = """", .Fd = ","},
                      New With {.Radio = "RadioButton2", .Rbg = Chr(254).ToString(), .Fd = Chr(20).ToString()},
                      New With {.Radio = "RadioButton3", .Rbg = "^", .Fd = "|"}}
        ' Each choice wraps every header and data field in its quote string and joins fields with
        ' its separator; one D row repeats its number in all four columns.
        For Each style In styles
            Dim form As New Form1()
            CType(Find(form, style.Radio), RadioButton).Checked = True
            Dim lines() As String = Convert(form, "0001,D")
            Dim q As String = style.Rbg
            Assert.Equal({q & "Begbates" & q & style.Fd & q & "Endbates" & q & style.Fd & q & "Begattach" & q & style.Fd & q & "Endattach" & q,
                          q & "0001" & q & style.Fd & q & "0001" & q & style.Fd & q & "0001" & q & style.Fd & q & "0001" & q}, lines)
        Next
    End Sub

    <Fact>
    Public Sub TransferAndClosingReachTheLicenceLibrary()
        Dim form As New Form1()
        ' Record.Exception returns Nothing when the call completes, so these pass as long as both
        ' handlers return without throwing.
        Assert.Null(Record.Exception(Sub() Run(form, "MenuItem7_Click", form, EventArgs.Empty)))
        Assert.Null(Record.Exception(Sub() Run(form, "Form1_Closing", form, New System.ComponentModel.CancelEventArgs())))
    End Sub

    ' The built program, started as its users start it, ends by itself at the refused licence check.
    <Fact>
    Public Sub StartEndsAtRefusedLicenceCheck()
        Dim exe As String = GetType(Form1).Assembly.Location
        Dim onMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        Dim startInfo As New ProcessStartInfo(If(onMono, "mono", exe), If(onMono, """" & exe & """", "")) With {.UseShellExecute = False}
        Using program As Process = Process.Start(startInfo)
            Dim ended As Boolean = program.WaitForExit(60000)
            ' A program still running after 60000 ms is killed before the asserts, so a hung start
            ' does not outlive the test.
            If Not ended Then program.Kill()
            Assert.True(ended, "The start did not end within 60 s.")
            Assert.Equal(0, program.ExitCode)
        End Using
    End Sub
End Class
