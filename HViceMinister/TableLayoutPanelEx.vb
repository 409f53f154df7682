''' <summary>
''' 中のコントロールにフォーカスがある間、背景色を FocusedBackColor にするテーブルレイアウトパネル
''' </summary>
''' <remarks>Color.Empty のときは背景色を変えない。</remarks>
Public Class TableLayoutPanelEx
    Inherits TableLayoutPanel

    Private _FocusedBackColor As Color = Color.Empty
    ''' <summary>
    ''' Back color from just before focus entered, written back on leave.
    ''' </summary>
    Private _NormalBackColor As Color

    Public Property FocusedBackColor() As Color
        Get
            Return _FocusedBackColor
        End Get
        Set(ByVal value As Color)
            _FocusedBackColor = value
        End Set
    End Property

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        If Not _FocusedBackColor.IsEmpty Then
            ' Saved on every enter, so a BackColor set by other code while focus is inside is
            ' replaced by this saved value on leave.
            _NormalBackColor = Me.BackColor
            Me.BackColor = _FocusedBackColor
        End If
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        MyBase.OnLeave(e)
        If Not _FocusedBackColor.IsEmpty Then
            Me.BackColor = _NormalBackColor
        End If
    End Sub

End Class
