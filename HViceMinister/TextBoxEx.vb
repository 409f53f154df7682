''' <summary>
''' フォーカス時の背景色と数字のみの入力制限を持つテキストボックス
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

    ''' <summary>
    ''' Recorded on every GotFocus, even when the color is not changed, and restored on LostFocus.
    ''' </summary>
    Private _BackColorBeforeFocus As Color

    Public Property AllowInput As InputType = InputType.All
    Public Property FocusedBackColor As Color = Color.White
    ''' <summary>フォーカス中に FocusedMessageControl に表示する文字列（画面では未使用）</summary>
    Public Property FocusedMessage As String
    ''' <summary>FocusedMessage を表示するコントロール（画面では未使用）</summary>
    Public Property FocusedMessageControl As Control
    ''' <summary>枠線の太さ（画面では 0：標準の枠のみ）</summary>
    Public Property BorderWidth As Integer
    ''' <summary>空欄時の案内文（画面では未使用）</summary>
    Public Property Guide As String = ""

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        _BackColorBeforeFocus = Me.BackColor
        ' Disabled and read-only boxes keep their color, so the highlight marks only editable
        ' fields.
        If Me.Enabled AndAlso Not Me.ReadOnly Then Me.BackColor = Me.FocusedBackColor
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        ' The field is Empty only until the first GotFocus, so a LostFocus with no prior GotFocus
        ' leaves the color alone.
        If Not _BackColorBeforeFocus.IsEmpty Then Me.BackColor = _BackColorBeforeFocus
        MyBase.OnLostFocus(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' 数字のみ：制御文字（BackSpace など）以外の数字でない文字は捨てる
        If Me.AllowInput = InputType.NumericOnly AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            ' Handled stops the character from reaching the box; Char.IsDigit also accepts
            ' full-width and other Unicode decimal digits.
            e.Handled = True
        End If
        MyBase.OnKeyPress(e)
    End Sub

End Class
