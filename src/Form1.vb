#Region " Imports "
Imports System.IO
#End Region

Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Declares "
    ''' <summary>
    ''' Declare binds to the native DLL on first call, so a missing DLL surfaces as an exception at
    ''' that call, not at startup.
    ''' </summary>
    Public Declare Function Crypto Lib "cryp2007.dll" (ByVal re As Short, ByVal rn As Short, ByVal da As Short, ByVal us As Short, ByVal ne As Short, ByVal sc As Short, ByVal cf As String, ByVal ci As String, ByVal df As Short) As Short

    Public Declare Function UsersUpdate Lib "cryp2007.dll" () As Short
#End Region

    Public StatusBar As New progressStatus() ' This is used for the progressbar
#Region " Declarations "
    Public somefile As String
    Public file_name As String
    Public whole_file As String
    Public lines() As String
    Public R As Long
    Public C As Long
    Public the_array1 As String(,)
    Public somearray As String(,)
    Private Const crlf As String = vbCrLf
    Public watchmerge As System.IO.FileSystemWatcher ' This is used to check for newly created file

#End Region

#Region " main() "
    <STAThread()> Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
#End Region


#Region " Initialize the StatusBar. "
    Private Sub InitializeStatusBar()
        Dim StatusLabel As New StatusBarPanel
        Dim StatusSpace As New StatusBarPanel
        Dim StatusTime As New StatusBarPanel

        ' This StatusBarPanel displays the status messages:
        StatusLabel.Text = "Ready"              ' Initial text value
        StatusLabel.Width = 75                  ' This size is just large enough for the text.

        ' This StatusBarPanel displays the current Date and Time:
        StatusTime.Text = Date.Now.ToString()   ' Current Date and Time
        StatusTime.Width = 124

        ' This centers the current Date and Time on the StatusBar:
        StatusSpace.AutoSize = StatusBarPanelAutoSize.Spring

        StatusBar.Panels.Add(StatusLabel)
        StatusBar.Panels.Add(StatusSpace)
        StatusBar.Panels.Add(StatusTime)
        StatusBar.ShowPanels = True

        StatusBar.setProgressBar = 1

        StatusBar.progressBar.Minimum = 0        ' This line will set the minimum value of progressbar

        Me.Controls.Add(StatusBar)          ' Add the statusbar to the current form.
    End Sub
#End Region

#Region " Procedures "
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            With OpenFileDialog1
                .Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "Pick a file to open..."
                .CheckFileExists = True
                .CheckPathExists = True
                .ValidateNames = True
                .DereferenceLinks = True
                .InitialDirectory = "c:\"
                If .ShowDialog() = DialogResult.OK Then
                    ' Resets progress left over from an earlier conversion before a new file is
                    ' loaded.
                    StatusBar.progressBar.Value = 0                       ' Resets the progressbar back to 0 

                    If .FileName <> "" Then
                        cbofile.Text = .FileName
                        somefile = cbofile.Text
                    End If
                Else
                    Exit Sub
                End If
            End With
            somearray = readfile(somefile)
            If somearray Is Nothing Then
                Exit Sub
            End If
        Catch excError As Exception
            MessageBox.Show(excError.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the whole file with the system ANSI code page and stores the grid in the_array1, which
    ''' Button2_Click reads. Returns Nothing on any error and leaves the_array1 Nothing.
    ''' </summary>
    Private Function readfile(ByVal file_name As String)
        Try
            Dim tailrows As Long
            Dim file As New StreamReader(file_name, System.Text.Encoding.Default)
            whole_file = file.ReadToEnd
            file.Close()
            ' Splitting on vbCr alone leaves the vbLf at the start of each next element; the cell
            ' loop strips it. A file with LF-only line endings comes through as one line.
            lines = whole_file.Split(vbCr)


            tailrows = getrows()
            'with the first row in mind, get the number of columns
            R = 0
            Dim cols() As String = Split(lines(R), ",")
            ' Check every row in the grid
            ReDim the_array1(lines.Length - tailrows, cols.Length - 1)
            For R = 0 To the_array1.GetUpperBound(0)
                ' Split each row of data from the csv file with a comma
                Dim values() As String = Split(lines(R), ",")
                ' Set the column counter to zero
                For C = 0 To values.GetUpperBound(0)
                    ' Get the next cell value
                    Dim CELL_VALUE As String = values(C)
                    ' Carriage returns and line feeds need to be removed
                    CELL_VALUE = CELL_VALUE.Replace(vbCr, "")
                    CELL_VALUE = CELL_VALUE.Replace(vbLf, "")
                    ' Copy this value to the array
                    the_array1(R, C) = CELL_VALUE
                Next C
            Next R
            ' On an exception this assignment is skipped and the function returns Nothing, which
            ' the callers check.
            readfile = the_array1
        Catch excError As Exception
            the_array1 = Nothing
            MessageBox.Show(excError.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns 1 plus the number of trailing elements that are empty once CR/LF are stripped. An
    ''' all-blank file drives numRows below zero and throws, which readfile catches.
    ''' </summary>
    Private Function getrows()
        Dim irow As Long
        irow = 1
        Dim numRows As Long
        numRows = UBound(lines, 1)
        Dim CELL_VALUE2 As String = lines(numRows)
        ' Carriage returns and line feeds need to be removed
        CELL_VALUE2 = Replace(CELL_VALUE2, vbCr, "")
        CELL_VALUE2 = Replace(CELL_VALUE2, vbLf, "")
        Do Until CELL_VALUE2 <> ""
            irow = irow + 1
            numRows = numRows - 1
            CELL_VALUE2 = lines(numRows)
            ' Carriage returns and line feeds need to be removed
            CELL_VALUE2 = Replace(CELL_VALUE2, vbCr, "")
            CELL_VALUE2 = Replace(CELL_VALUE2, vbLf, "")
        Loop
        getrows = irow
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ofile_path, ofile_name, run_name, lfp_folder, num, Fd, Rbg As String
        Dim Bgtt, Ed_begb, Flg, Beg, Eatt, parntA, lnnext, begatX, endattX, ender As String
        Dim child_beg_t, child_end_t, beg_childa, ed_childa As String
        Dim C, numrows, parnt, blankexp As Long
        Dim m As Integer
        Dim ofile2 As StreamWriter

        'Save LFP file path and name into variables
        ofile_path = cbofile.Text
        ' Keeps the text after the last directory separator. A path with none is kept whole.
        ofile_name = Strings.Right(ofile_path, Len(ofile_path) - InStrRev(ofile_path, System.IO.Path.DirectorySeparatorChar))

        'This is the folder of the LFP file
        run_name = cbofile.Text
        If InStrRev(run_name, System.IO.Path.DirectorySeparatorChar) > 0 Then
            ' With no directory separator in the path, lfp_folder stays Nothing and setting
            ' watchmerge.Path below fails.
            lfp_folder = Strings.Left(run_name, InStrRev(run_name, System.IO.Path.DirectorySeparatorChar) - 1)
        End If
        Try
            ' If no file has been loaded, the_array1 is Nothing and UBound throws
            ' ArgumentNullException, which ends up in the "Invalid data entered!" handler.
            numrows = UBound(the_array1, 1) - 1
            StatusBar.progressBar.Maximum = UBound(the_array1, 1)
            StatusBar.progressBar.Minimum = 0
            If StatusBar.progressBar.Value >= numrows Or StatusBar.progressBar.Value <> 0 Then
                StatusBar.progressBar.Value = 0
            End If
            StatusBar.Panels(0).Text = "Processing..."

            ' The path is relative, so the file lands in the current working directory, not the
            ' LFP folder. For "C:\case\vol1.lfp" the output file is "Batesvol1.lfp".
            ofile2 = New StreamWriter("Bates" & ofile_name, False, System.Text.Encoding.Default)

            ' If none of the three is checked, Rbg and Fd stay Nothing and concatenate as empty
            ' strings. RadioButton1 starts checked.
            If RadioButton1.Checked Then
                Rbg = """"
                Fd = ","
            ElseIf RadioButton2.Checked Then
                ' Concordance style: Chr(254) wraps each value and Chr(20) separates the fields.
                ' Chr maps through the current ANSI code page.
                Rbg = Chr(254)
                Fd = Chr(20)
            ElseIf RadioButton3.Checked Then
                Rbg = "^"
                Fd = "|"
            End If

            ' Watcher events run on a thread-pool thread. OnCreate is Shared and touches no
            ' controls, only a message box.
            watchmerge = New FileSystemWatcher()
            watchmerge.Path = lfp_folder
            watchmerge.NotifyFilter = System.IO.NotifyFilters.DirectoryName
            watchmerge.NotifyFilter = (watchmerge.NotifyFilter Or System.IO.NotifyFilters.FileName)
            watchmerge.NotifyFilter = (watchmerge.NotifyFilter Or System.IO.NotifyFilters.Attributes)
            AddHandler watchmerge.Changed, New FileSystemEventHandler(AddressOf OnCreate)
            AddHandler watchmerge.Created, New FileSystemEventHandler(AddressOf OnCreate)

            watchmerge.EnableRaisingEvents = True

            ' Write the headers
            num = Rbg & "Begbates" & Rbg & Fd & Rbg & "Endbates" & Rbg & Fd & _
                        Rbg & "Begattach" & Rbg & Fd & Rbg & "Endattach" & Rbg

            ofile2.WriteLine(num)
            num = ""

            ' Only column 1 (bates) and column 2 (flag) decide the output. The array width comes
            ' from the first line, so that line needs at least five comma-separated fields or the
            ' reads below throw.
            For m = 0 To UBound(the_array1, 1)
                ' get values for begatt, endatt, begbates, endbates and flag
                Bgtt = the_array1(m, 0)
                Ed_begb = the_array1(m, 1)
                Flg = the_array1(m, 2)
                Beg = the_array1(m, 3)
                Eatt = the_array1(m, 4)

                ' Validate lfp file to see if the first row is a doc/parent record
                If m = 0 Then
                    ' A blank flag is one space, not an empty string. The first row must start a
                    ' document, because child rows depend on values set by a parent.
                    If Flg = " " Then
                        MsgBox("The first line of file has no flag!", , "Validation")
                        Exit Sub
                    ElseIf Flg = "C" Or Flg = "c" Then
                        MsgBox("The first line of file has a C flag!", , "Validation")
                        Exit Sub
                    End If
                End If

                ' Flag tests are case sensitive. A lowercase flag after the first row matches no
                ' branch, and that row writes nothing.
                If Flg = "D" Or Flg = "A" Or Flg = "B" Or Flg = "P" Or Flg = "F" Then
                    parnt = m
                    parntA = the_array1(parnt, 1)
                    ' Check to see if the line is already the last row.
                    If m = UBound(the_array1, 1) Then
                        ' Write out the row here then...
                        begatX = parntA
                        child_beg_t = parntA
                        child_end_t = begatX

                        ' When checked, a document without attachments gets empty
                        ' Begattach/Endattach instead of repeating its own bates range.
                        If CheckBox1.Checked = True Then
                            ' Fix the output so it is blank rather than duplicate.
                            If parntA = child_beg_t And begatX = child_end_t Then
                                child_beg_t = ""
                                child_end_t = ""
                            End If
                        End If

                        num = Rbg & parntA & Rbg & Fd & Rbg & begatX & Rbg & Fd & Rbg & _
                              child_beg_t & Rbg & Fd & Rbg & child_end_t & Rbg
                        ofile2.WriteLine(num)
                        num = ""

                    Else
                        ' The parent is not the last line in the file.
                        ' Get the next line to see if it is blank or some other row type.
                        lnnext = the_array1(m + 1, 2)

                        ' If the next line is blank there are some special processes to apply.
                        If lnnext = " " Then
                            ' Skip the blank lines 
                            Do
                                m = m + 1
                                lnnext = the_array1(m, 2)
                            Loop Until lnnext <> " " Or m = UBound(the_array1, 1)
                            ' Set the beginning index for that parent record for begatt, endatt, beg and end bates
                            ' so that on the next line that is the attachment, get Ending Bates if it is blank and use the previous line

                            blankexp = m - 1

                            ' If the file ends on blank rows, the last row itself is the
                            ' document's end.
                            If m = UBound(the_array1, 1) And lnnext = " " Then
                                blankexp = m
                            End If

                            begatX = the_array1(blankexp, 1)
                            ' Next we need to get the next line and see whether to process the next line before creating 
                            ' the child/attachment or if the next line begins a new record 

                            If lnnext = "C" Then
                                Do
                                    m = m + 1
                                    lnnext = the_array1(m, 2)
                                Loop Until lnnext = "P" Or lnnext = "D" Or lnnext = "A" Or lnnext = "B" Or lnnext = "F" Or m = UBound(the_array1, 1)
                                endattX = the_array1(parnt, 1)
                                ender = the_array1(m - 1, 1)


                                ' And binds tighter than Or. When the scan hits the end of the
                                ' file without finding a new parent, the last row belongs to the
                                ' attachment range.
                                If m = UBound(the_array1, 1) And lnnext = " " Or m = UBound(the_array1, 1) And lnnext = "C" Then
                                    ender = the_array1(m, 1)
                                End If

                                ' Example rows D 0001, blank 0002, C 0003, blank 0004, D 0005 give
                                ' 0001,0002,0001,0004 here. The C row then gives
                                ' 0003,0004,0001,0004.
                                num = Rbg & parntA & Rbg & Fd & Rbg & begatX & Rbg & Fd & Rbg & _
                                      endattX & Rbg & Fd & Rbg & ender & Rbg
                                ofile2.WriteLine(num)
                                num = ""

                            Else
                                begatX = the_array1(blankexp, 1)
                                child_beg_t = parntA
                                child_end_t = begatX

                                If CheckBox1.Checked = True Then
                                    ' Fix the output so it is blank rather than duplicate.
                                    If parntA = child_beg_t And begatX = child_end_t Then
                                        child_beg_t = ""
                                        child_end_t = ""
                                    End If
                                End If

                                num = Rbg & parntA & Rbg & Fd & Rbg & begatX & Rbg & Fd & Rbg & _
                                      child_beg_t & Rbg & Fd & Rbg & child_end_t & Rbg

                                ofile2.WriteLine(num)
                                num = ""
                            End If

                        ElseIf lnnext = "P" Or lnnext = "D" Or lnnext = "A" Or lnnext = "B" Or lnnext = "F" Then
                            begatX = the_array1(parnt, 1)
                            child_beg_t = parntA
                            child_end_t = begatX

                            If CheckBox1.Checked = True Then
                                ' Fix the output so it is blank rather than duplicate.
                                If parntA = child_beg_t And begatX = child_end_t Then
                                    child_beg_t = ""
                                    child_end_t = ""
                                End If
                            End If

                            num = Rbg & parntA & Rbg & Fd & Rbg & begatX & Rbg & Fd & Rbg & _
                                      child_beg_t & Rbg & Fd & Rbg & child_end_t & Rbg

                            ofile2.WriteLine(num)
                            num = ""
                        ElseIf lnnext = "C" Then
                            'continuation of rows for attachements
                            Do
                                m = m + 1
                                lnnext = the_array1(m, 2)
                            Loop Until lnnext = "P" Or lnnext = "D" Or lnnext = "B" Or lnnext = "F" Or lnnext = "A" Or m = UBound(the_array1, 1)
                            begatX = parntA
                            endattX = the_array1(parnt, 1)
                            ender = the_array1(m - 1, 1)

                            If m = UBound(the_array1, 1) And lnnext = " " Or m = UBound(the_array1, 1) And lnnext = "C" Then
                                ender = the_array1(m, 1)
                            End If

                            num = Rbg & parntA & Rbg & Fd & Rbg & begatX & Rbg & Fd & Rbg & _
                                  endattX & Rbg & Fd & Rbg & ender & Rbg
                            ofile2.WriteLine(num)
                            num = ""
                        End If
                        ' Putting m back to the parent index makes the For loop's Next go on to
                        ' the row after the parent, so every C row in the range is still visited
                        ' and written as its own child row. The scans above move m forward only to
                        ' find where the range ends.
                        m = parnt
                    End If
                ElseIf Flg = "C" Then
                    beg_childa = Ed_begb
                    C = m
                    ' A C row on the last line is a single-page attachment, so begin and end are
                    ' the same.
                    If m = UBound(the_array1, 1) Then
                        ed_childa = beg_childa
                        child_beg_t = endattX
                        child_end_t = ender

                        num = Rbg & beg_childa & Rbg & Fd & Rbg & ed_childa & Rbg & Fd & Rbg & _
                              child_beg_t & Rbg & Fd & Rbg & child_end_t & Rbg

                        ofile2.WriteLine(num)
                        num = ""
                    Else
                        ' Special process for an attachment in the middle of the file. 
                        ' Get the next line to see if it is blank or some other row type.

                        lnnext = the_array1(m + 1, 2)

                        ' If the next line is blank there are some special processes to apply.

                        If lnnext = " " Then
                            ' Skip the blank lines 
                            Do While lnnext = " " And m < UBound(the_array1, 1)
                                m = m + 1
                                lnnext = the_array1(m, 2)
                            Loop
                            ' The loop stops on the first flagged row or at the end of the file,
                            ' so m - 1 is the child's last blank page. The check below covers a
                            ' file that ends on a blank row.
                            ed_childa = the_array1(m - 1, 1)
                        ElseIf lnnext = "C" Then           'proceed to next line
                            ' The next row starts a new record, so this child is a single page.
                            ed_childa = the_array1(m, 1)
                        ElseIf lnnext = "D" Or lnnext = "A" Or lnnext = "B" Or lnnext = "P" Or lnnext = "F" Then
                            ed_childa = the_array1(m, 1)
                        End If

                        If m = UBound(the_array1, 1) And lnnext = " " Then
                            ed_childa = the_array1(m, 1)
                        End If

                        ' A child row takes its Begattach/Endattach from endattX and ender as last
                        ' set by a parent's C scan. C rows must therefore follow a parent in the
                        ' same run, which is why the first row may not be C.
                        child_beg_t = endattX
                        child_end_t = ender

                        num = Rbg & beg_childa & Rbg & Fd & Rbg & ed_childa & Rbg & Fd & Rbg & _
                              child_beg_t & Rbg & Fd & Rbg & child_end_t & Rbg
                        ofile2.WriteLine(num)
                        num = ""   ' reset the variable
                        ' Putting m back to C hands the blank rows that follow this child back to
                        ' the For loop; they match no flag branch and write nothing.
                        m = C
                    End If

                End If

                ' This fills the bar on the first pass of the For loop only. Value stops at
                ' numrows + 1, which equals Maximum, so it never goes above Maximum (that would
                ' throw).
                While StatusBar.progressBar.Value <= numrows
                    StatusBar.progressBar.Value += 1                 ' This line will increment the progressbar by 1
                End While
            Next

            StatusBar.Panels(0).Text = "Finish"

        Catch excNull As ArgumentNullException
            MessageBox.Show("Invalid data entered!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch excError As Exception
            MessageBox.Show(excError.Message)
        Finally
            If Not (ofile2 Is Nothing) Then ofile2.Close()
            ' Raising stops only after the writer is closed, so writing the output file can itself
            ' trigger OnCreate.
            If Not (watchmerge Is Nothing) Then watchmerge.EnableRaisingEvents = False
        End Try
    End Sub
    Private Shared Sub OnCreate(ByVal source As Object, ByVal e As System.IO.FileSystemEventArgs)
        MessageBox.Show("The file '" & e.Name & _
            "' has been created" & vbCrLf)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any exception from the license check ends the application.
            Crypto()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "ERROR")
            End
        End Try
        ' Compared with the same value Crypto() passes as transfer.
        If Global.LfptoAttachments.CRYPTO.GetRuns() <> 14712 Then
            Splash.DefInstance.ShowDialog()
        End If
        InitializeStatusBar()

    End Sub
    Private Sub Crypto()

        Dim x As Short
        Dim code As String
        Dim transfer As Short
        Dim code2 As Short
        Dim code3 As Short
        Dim code4 As Short
        Dim ver As Short

        ver = 24361
        code = "<crypto-code>"
        transfer = 14712       ' Any value
        code2 = 1000           ' Any value
        code3 = 14             ' Number of runs (maximum)
        code4 = 1              ' Effective date (1-365)

        x = Global.LfptoAttachments.CRYPTO.SetGlobals(ver, code)
        x = Global.LfptoAttachments.CRYPTO.SetTrialSettings(code2, code3, code4, transfer)
        x = Global.LfptoAttachments.CRYPTO.SetModuleMask(9)

        If Global.LfptoAttachments.CRYPTO.LicenseCheck(transfer) = 0 Then
            End
        End If

        If Global.LfptoAttachments.CRYPTO.IsLicensed(transfer) = 0 Then
            x = Global.LfptoAttachments.CRYPTO.ResetControlFile()
            Form2.DefInstance.ShowDialog()
        End If

        If Global.LfptoAttachments.CRYPTO.UsersCheck() = 0 Then
            End
        End If

        ' The activation code is checked up to three times through Form2. After the third failure
        ' the control file is reset and the process ends.
        If Global.LfptoAttachments.CRYPTO.CheckActivationCode(transfer) = 1 Then
        Else
            Form2.DefInstance.ShowDialog()

            If Global.LfptoAttachments.CRYPTO.CheckActivationCode(transfer) = 1 Then
                Exit Sub
            Else
                MsgBox("You entered a wrong password, two more tries left...", MsgBoxStyle.Critical, "ERROR")
                Form2.DefInstance.ShowDialog()
                If Global.LfptoAttachments.CRYPTO.CheckActivationCode(transfer) = 1 Then
                    Exit Sub
                Else
                    MsgBox("You entered a wrong password, one more try left...", MsgBoxStyle.Critical, "ERROR")
                    Form2.DefInstance.ShowDialog()
                    If Global.LfptoAttachments.CRYPTO.CheckActivationCode(transfer) = 1 Then
                        Exit Sub
                    Else
                        x = Global.LfptoAttachments.CRYPTO.ResetControlFile()
                        End
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Try
            With OpenFileDialog1
                .Filter = "All files (*.*)|*.*|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "Pick a file to open..."
                .CheckFileExists = True
                .CheckPathExists = True
                .ValidateNames = True
                .DereferenceLinks = True
                .InitialDirectory = "c:\"
                If .ShowDialog() = DialogResult.OK Then
                    If .FileName <> "" Then
                        cbofile.Text = .FileName
                        somefile = cbofile.Text
                    End If
                Else
                    Exit Sub
                End If
            End With
            somearray = readfile(somefile)
            If somearray Is Nothing Then
                Exit Sub
            End If
        Catch excError As Exception
            MessageBox.Show(excError.Message)
        End Try
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If MessageBox.Show("Are you sure you want to Exit?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Close()
        Else
            Me.Focus()
        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim abt_Sdlg As New about()
        abt_Sdlg.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        HelpProvider1.HelpNamespace = Application.StartupPath + "\lfpconverterv1.chm"
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim x As Short
        ' Runs on every close. The return value is not checked.
        x = UsersUpdate()

    End Sub
    Private Sub MenuItem7_Click(ByVal eventsender As System.Object, ByVal EventArgs As System.EventArgs) Handles MenuItem7.Click
        If Global.LfptoAttachments.CRYPTO.SetTransferCode(14712) = 1 Then
            End
        End If

    End Sub

    Private Sub MenuItem7_Popup(ByVal eventsender As System.Object, ByVal EventArgs As System.EventArgs) Handles MenuItem7.Popup
        MenuItem7_Click(eventsender, EventArgs)
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim tutorial As System.Diagnostics.Process
        Dim startInfo As New ProcessStartInfo()

        With startInfo
            .FileName = System.IO.Path.Combine(Application.StartupPath, "lfpconverter.htm")
            .UseShellExecute = True
        End With
        tutorial = New System.Diagnostics.Process()
        tutorial.StartInfo = startInfo
        tutorial.Start()

    End Sub
#End Region


End Class
