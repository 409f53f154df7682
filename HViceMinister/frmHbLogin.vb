''' <summary>
''' 会計ソフトのログイン入力画面（接続時、ログイン方法が「入力」のとき）
''' </summary>
Public Class frmHbLogin

    ''' <summary>
    ''' Each call returns the box's current text, so it is read after the dialog closes.
    ''' </summary>
    Public ReadOnly Property UserName As String
        Get
            Return txtUserName.Text
        End Get
    End Property

    Public ReadOnly Property Password As String
        Get
            Return txtPassword.Text
        End Get
    End Property

End Class
