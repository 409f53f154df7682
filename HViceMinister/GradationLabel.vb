' A Label that draws its text as an outlined path over a two-colour linear gradient.
' OnPaintBackground fills the client area with a LinearGradientBrush running from BackColor to
' BackColor2 in GradientMode. OnPaint turns Text into a GraphicsPath laid out by a StringFormat
' built from TextAlign. It strokes that path with EdgeColor at EdgeLineWidth, then fills it with
' ForeColor. Until they are set, BackColor and BackColor2 fall back to the parent's colour, then
' to the default; changing them invalidates the control, and changing the edge settings refreshes
' it at once.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Public Class GradationLabel
    Inherits Label
    Private _BackColor As Color
    Private _BackColor2 As Color
    Private _EdgeLineWidth As Integer
    Private _EdgeColor As Color
    Private _GradientMode As LinearGradientMode
    Public Sub New()
        ' This sets the inherited colour, not the shadowing BackColor property below, which keeps
        ' its own field.
        MyBase.BackColor = Color.Transparent
        Me._GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me._EdgeColor = Color.Black
        Me._EdgeLineWidth = 3
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        e.Graphics.CompositingQuality = CompositingQuality.HighQuality

        Dim buf As String = Me.Text
        Dim gp As New GraphicsPath
        Dim sf As StringFormat = GetButtonStringFormat()
        ' Font.Height, the font's line spacing in pixels, is used as the em size, and the path is
        ' laid out inside ClientRectangle.
        gp.AddString(buf, Me.Font.FontFamily, Me.Font.Style, Me.Font.Height, Me.ClientRectangle, sf)
        Dim p As New Pen(Me._EdgeColor, Me._EdgeLineWidth)
        ' The stroke is drawn first and the fill covers its inner half. With the default width of
        ' 3, roughly 1.5 pixels of edge show outside the glyphs.
        e.Graphics.DrawPath(p, gp)
        Dim brush As New SolidBrush(Me.ForeColor)
        e.Graphics.FillPath(brush, gp)
        p.Dispose()
        brush.Dispose()
        gp.Dispose()
        sf.Dispose()
    End Sub
    Private Function GetButtonStringFormat() As StringFormat
        Dim sf As StringFormat = New StringFormat

        ' The vertical part of TextAlign maps Top, Middle and Bottom to Near, Center and Far in
        ' LineAlignment, and the horizontal part maps to Alignment. Case Else keeps the
        ' StringFormat defaults.
        Select Case Me.TextAlign
            Case ContentAlignment.MiddleCenter
                sf.LineAlignment = System.Drawing.StringAlignment.Center
                sf.Alignment = System.Drawing.StringAlignment.Center
            Case ContentAlignment.MiddleLeft
                sf.LineAlignment = System.Drawing.StringAlignment.Center
                sf.Alignment = System.Drawing.StringAlignment.Near
            Case ContentAlignment.MiddleRight
                sf.LineAlignment = System.Drawing.StringAlignment.Center
                sf.Alignment = System.Drawing.StringAlignment.Far
            Case ContentAlignment.TopCenter
                sf.LineAlignment = System.Drawing.StringAlignment.Near
                sf.Alignment = System.Drawing.StringAlignment.Center
            Case ContentAlignment.TopLeft
                sf.LineAlignment = System.Drawing.StringAlignment.Near
                sf.Alignment = System.Drawing.StringAlignment.Near
            Case ContentAlignment.TopRight
                sf.LineAlignment = System.Drawing.StringAlignment.Near
                sf.Alignment = System.Drawing.StringAlignment.Far
            Case ContentAlignment.BottomCenter
                sf.LineAlignment = System.Drawing.StringAlignment.Far
                sf.Alignment = System.Drawing.StringAlignment.Center
            Case ContentAlignment.BottomLeft
                sf.LineAlignment = System.Drawing.StringAlignment.Far
                sf.Alignment = System.Drawing.StringAlignment.Near
            Case ContentAlignment.BottomRight
                sf.LineAlignment = System.Drawing.StringAlignment.Far
                sf.Alignment = System.Drawing.StringAlignment.Far
            Case Else
        End Select

        Return sf
    End Function

    Protected Overrides Sub OnPaintBackground(ByVal pevent As System.Windows.Forms.PaintEventArgs)
        ' When either colour is Transparent, the base background is painted first, and the
        ' gradient is still drawn over it, fading into that background.
        If Me.BackColor = Color.Transparent OrElse _
            Me.BackColor2 = Color.Transparent Then
            MyBase.OnPaintBackground(pevent)
        End If

        Using sgb As New LinearGradientBrush(Me.ClientRectangle, Me.BackColor, Me.BackColor2, Me.GradientMode)
            pevent.Graphics.FillRectangle(sgb, Me.ClientRectangle)
        End Using
    End Sub

    ''' <summary>
    ''' Overloads hides Control.BackColor by name, so code that sees this control as a Label gets
    ''' the base property instead. Color.Empty marks the colour as unset, which gives the parent's
    ''' colour, or the default when there is no parent.
    ''' </summary>
    Public Overloads Property BackColor() As Color
        Get
            If Not Me._BackColor = Color.Empty Then Return Me._BackColor
            If Not Me.Parent Is Nothing Then Return Me.Parent.BackColor

            Return Control.DefaultBackColor
        End Get
        Set(ByVal value As Color)
            Me._BackColor = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Clearing to Empty restores the fallback. ShouldSerializeBackColor makes the designer persist
    ''' the colour only when one was set.
    ''' </summary>
    Public Overrides Sub ResetBackColor()
        Me.BackColor = Color.Empty
    End Sub
    Private Function ShouldSerializeBackColor() As Boolean
        Return Not Me._BackColor = Color.Empty
    End Function
    ''' <summary>
    ''' Falls back just as BackColor does, so if neither colour is set, both equal the parent's
    ''' colour and the gradient is flat.
    ''' </summary>
    <Category("表示")> _
    <Description("コンポーネントの背景色のグラデーションの終了色です。")> _
    Public Property BackColor2() As Color
        Get
            If Not Me._BackColor2 = Color.Empty Then Return Me._BackColor2
            If Not Me.Parent Is Nothing Then Return Me.Parent.BackColor

            Return Control.DefaultBackColor
        End Get
        Set(ByVal value As Color)
            Me._BackColor2 = value
            Me.Invalidate()
        End Set
    End Property
    Public Sub ResetBackColor2()
        Me.BackColor2 = Color.Empty
    End Sub
    Private Function ShouldSerializeBackColor2() As Boolean
        Return Not Me._BackColor2 = Color.Empty
    End Function
    <Category("表示")> _
    <Description("縁の太さを設定します。")> _
    Public Property EdgeLineWidth() As Integer
        Get
            Return _EdgeLineWidth
        End Get
        Set(ByVal value As Integer)
            _EdgeLineWidth = value
            ' The edge setters call Refresh, which repaints at once, while the colour and mode
            ' setters only Invalidate.
            Me.Refresh()
        End Set
    End Property

    <Category("表示")> _
    <Description("縁の色を設定します。")> _
    Public Property EdgeColor() As Color
        Get
            Return _EdgeColor
        End Get
        Set(ByVal value As Color)
            _EdgeColor = value
            Me.Refresh()
        End Set
    End Property

    <Category("表示")> _
    <DefaultValue(GetType(LinearGradientMode), "Horizontal")> _
    <Description("コンポーネントの背景色のグラデーションの方向です。")> _
    Public Property GradientMode() As LinearGradientMode
        Get
            Return Me._GradientMode
        End Get
        Set(ByVal value As LinearGradientMode)
            Me._GradientMode = value
            Me.Invalidate()
        End Set
    End Property
End Class
