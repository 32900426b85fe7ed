''' <summary>
''' The activation-code dialog that Form1's licence check shows.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created once, when the class is first used; every caller that goes through DefInstance gets
    ''' this same form, so its TextBox1 keeps whatever was last typed there.
    ''' </summary>
    Public Shared DefInstance As New Form2()

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Size = New System.Drawing.Size(264, 16)
        Me.Label1.Text = "Enter the activation code:"
        Me.TextBox1.Location = New System.Drawing.Point(16, 40)
        Me.TextBox1.Size = New System.Drawing.Size(264, 20)
        Me.Button1.Location = New System.Drawing.Point(104, 72)
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.Text = "OK"
        ' This DialogResult makes a click end a ShowDialog call with OK without any Click handler,
        ' and AcceptButton gives the Enter key the same effect, so the caller gets OK whether or
        ' not anything was typed.
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(296, 112)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activation"
    End Sub
End Class
