''' <summary>
''' 1行読み取り型のデータベースアクセス（Manager などが使う）
''' </summary>
Public Interface DbInterface

    ''' <summary>SQL を実行し先頭行に位置付ける。行が無い・失敗時は False</summary>
    Function QueryAndRead(ByVal sql As String) As Boolean

    ''' <summary>現在行の列値を整数で返す</summary>
    Function GetInt32(ByVal col As String) As Integer

    ''' <summary>現在行の列値を文字列で返す（NULL は空文字）</summary>
    Function GetValue(ByVal col As String) As String

    ''' <summary>現在行の列値を日付で返す（NULL は Nothing）</summary>
    Function GetDate(ByVal col As String) As Date?

    ''' <summary>接続を閉じて破棄する</summary>
    Sub CloseAndDispose()

End Interface
