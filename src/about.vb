''' <summary>
''' The About box of Help > About.
''' </summary>
Public Class about
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Unlike Form2 and Splash there is no shared DefInstance, so each About box is a new form
    ''' built here, its controls placed by fixed pixel coordinates inside a 296 by 120 client area.
    ''' </summary>
    Public Sub New()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Size = New System.Drawing.Size(264, 24)
        Me.Label1.Text = "LFP Converter 1.2"
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Size = New System.Drawing.Size(264, 24)
        Me.Label2.Text = "Copyright © 2007 Contoso Ltd."
        Me.Button1.Location = New System.Drawing.Point(104, 80)
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.Text = "OK"
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(296, 120)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        ' With both boxes off and a FixedDialog border, the window can be neither resized nor
        ' minimized or maximized; CenterParent centers it over its owner when it is shown as a
        ' modal dialog.
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About LFP Converter"
    End Sub
End Class
