' Stand-in for DataDynamics.ActiveReports.Viewer (the renderer's preview control): draws the pages
' of its Document one under another, scrolled by the panel.
Public Class Viewer
    Inherits Panel

    Private _Document As Document

    Public Sub New()
        Me.AutoScroll = True
        Me.BackColor = Color.DarkGray
        Me.DoubleBuffered = True
    End Sub

    Public Property Document As Document
        Get
            Return _Document
        End Get
        Set(ByVal value As Document)
            _Document = value
            Dim count As Integer = If(value Is Nothing, 0, value.Pages.Count)
            Me.AutoScrollMinSize = New Size(Page.PageSize.Width + 20, (Page.PageSize.Height + 10) * count + 10)
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If _Document Is Nothing Then Return
        Dim y As Integer = 10
        For Each pg As Page In _Document.Pages
            ' Pages show only their text lines, unlike the real viewer's rendered report pages.
            pg.Draw(e.Graphics, New Point(10 + Me.AutoScrollPosition.X, y + Me.AutoScrollPosition.Y), Me.Font)
            y += Page.PageSize.Height + 10
        Next
    End Sub

End Class
