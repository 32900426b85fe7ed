''' <summary>
''' The splash dialog that Form1_Load shows while GetRuns() differs from the transfer value.
''' </summary>
Public Class Splash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A single shared instance, built on first use of the class, for every caller that reaches the
    ''' splash through DefInstance.
    ''' </summary>
    Public Shared DefInstance As New Splash()

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Size = New System.Drawing.Size(264, 24)
        Me.Label1.Text = "LFP Converter 1.2"
        Me.Button1.Location = New System.Drawing.Point(104, 64)
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.Text = "OK"
        ' This DialogResult makes the button end a ShowDialog call with OK without a Click
        ' handler, and AcceptButton below lets the Enter key do the same.
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(296, 104)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LFP Converter"
    End Sub
End Class
