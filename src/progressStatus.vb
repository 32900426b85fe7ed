''' <summary>
''' A StatusBar that carries a ProgressBar over the panel whose index setProgressBar names. That
''' panel is drawn by the owner, so the bar follows its bounds each time the status bar is drawn.
''' </summary>
Public Class progressStatus
    Inherits System.Windows.Forms.StatusBar

    Public progressBar As New ProgressBar()

    Public Sub New()
        progressBar.Hide()
        Me.Controls.Add(progressBar)
    End Sub

    Public WriteOnly Property setProgressBar() As Integer
        Set(ByVal value As Integer)
            Me.Panels(value).Style = StatusBarPanelStyle.OwnerDraw
            progressBar.Show()
        End Set
    End Property

    Protected Overrides Sub OnDrawItem(ByVal sbdevent As StatusBarDrawItemEventArgs)
        progressBar.Bounds = sbdevent.Bounds
        MyBase.OnDrawItem(sbdevent)
    End Sub
End Class
