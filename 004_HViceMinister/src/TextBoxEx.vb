''' <summary>
''' フォーカス時の背景色・メッセージ表示、数字のみの入力制限、空欄時のガイド表示、枠線の太さを持つテキストボックス
''' </summary>
Public Class TextBoxEx
    Inherits TextBox

    ''' <summary>入力を許す文字の種類</summary>
    Public Enum InputType
        ''' <summary>制限なし</summary>
        All
        ''' <summary>数字のみ</summary>
        NumericOnly
    End Enum

    Private Const WM_PAINT As Integer = &HF
    Private _BorderWidth As Integer = 0
    Private _Guide As String = ""
    Private _BackColorBeforeFocus As Color

    Public Property AllowInput As InputType = InputType.All
    Public Property FocusedBackColor As Color = Color.White
    ''' <summary>フォーカス中に FocusedMessageControl に表示する文字列</summary>
    Public Property FocusedMessage As String
    ''' <summary>FocusedMessage を表示するコントロール（ラベル、ステータス欄など）</summary>
    Public Property FocusedMessageControl As Control

    ''' <summary>枠線の太さ（0 は標準の枠のみ）</summary>
    Public Property BorderWidth As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal value As Integer)
            _BorderWidth = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>空欄でフォーカスがない時に薄く表示する案内文</summary>
    Public Property Guide As String
        Get
            Return _Guide
        End Get
        Set(ByVal value As String)
            _Guide = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        _BackColorBeforeFocus = Me.BackColor
        If Me.Enabled AndAlso Not Me.ReadOnly Then Me.BackColor = Me.FocusedBackColor
        If Me.FocusedMessageControl IsNot Nothing Then Me.FocusedMessageControl.Text = Me.FocusedMessage
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        If Not _BackColorBeforeFocus.IsEmpty Then Me.BackColor = _BackColorBeforeFocus
        If Me.FocusedMessageControl IsNot Nothing Then Me.FocusedMessageControl.Text = ""
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' 数字のみ：制御文字（BackSpace など）以外の数字でない文字は捨てる
        If Me.AllowInput = InputType.NumericOnly AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg <> WM_PAINT Then Return
        Dim showGuide As Boolean = Me.TextLength = 0 AndAlso Not Me.Focused AndAlso Not String.IsNullOrEmpty(_Guide)
        If Not showGuide AndAlso _BorderWidth <= 0 Then Return
        Using g As Graphics = Graphics.FromHwnd(Me.Handle)
            If showGuide Then
                TextRenderer.DrawText(g, _Guide, Me.Font, Me.ClientRectangle, SystemColors.GrayText, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End If
            If _BorderWidth > 0 Then
                Using pen As New Pen(Me.ForeColor, _BorderWidth)
                    pen.Alignment = Drawing2D.PenAlignment.Inset
                    g.DrawRectangle(pen, 0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)
                End Using
            End If
        End Using
    End Sub

End Class
