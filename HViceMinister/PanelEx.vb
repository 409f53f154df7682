Imports System.Drawing.Drawing2D

''' <summary>
''' 枠線の色・線種・太さを指定できるパネル
''' </summary>
Public Class PanelEx
    Inherits Panel

    Private _BorderColor As Color = Color.Black
    Private _BorderStyle As BorderStyle = BorderStyle.None
    Private _BorderWidth As Integer = 1

    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal value As Color)
            _BorderColor = value
            ' Invalidate repaints at once so the new border shows without waiting for another
            ' paint.
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Shadows hides Panel's own BorderStyle behind this file's enum, so setting it never changes
    ''' the base panel border.
    ''' </summary>
    Public Shadows Property BorderStyle() As BorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            _BorderStyle = value
            Me.Invalidate()
        End Set
    End Property

    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal value As Integer)
            _BorderWidth = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' Also skips a zero or negative width.
        If _BorderStyle = BorderStyle.None OrElse _BorderWidth <= 0 Then Return
        Using pen As New Pen(_BorderColor, _BorderWidth)
            ' Subtracting 1 maps the enum onto DashStyle: Solid 1 becomes 0 (Solid), Dash 2
            ' becomes 1, Dot 3 becomes 2, DashDot 4 becomes 3, DashDotDot 5 becomes 4.
            pen.DashStyle = CType(_BorderStyle - 1, DashStyle)
            ' Inset keeps a wide pen inside the rectangle instead of half outside the client area.
            pen.Alignment = PenAlignment.Inset
            ' The minus 1 keeps the right and bottom edges visible, since DrawRectangle covers
            ' width plus one pixels.
            e.Graphics.DrawRectangle(pen, 0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
        End Using
    End Sub

End Class

''' <summary>
''' Values are explicit and not in declaration order, so keep the numbers when reordering members.
''' </summary>
Public Enum BorderStyle
    ''' <summary>
    ''' None is 0 and returns early in OnPaint, so it never reaches the minus-one mapping.
    ''' </summary>
    None = 0
    [Dash] = 2
    DashDot = 4
    DashDotDot = 5
    Dot = 3
    Solid = 1
End Enum
