''' <summary>
''' メイン画面の操作
''' </summary>
Public Module MenuUtil

    ''' <summary>
    ''' メイン画面のステータスバーに文字列を表示する
    ''' </summary>
    ''' <param name="text">表示する文字列</param>
    ''' <param name="isBusy">処理中ならメイン画面を待機カーソルにする</param>
    ''' <param name="mainForm">メイン画面（MDI子画面からは Me.ParentForm）。Nothing なら何もしない</param>
    ''' <param name="isError">エラーなら赤字で表示する</param>
    Public Sub StatusToolStrip(ByVal text As String, ByVal isBusy As Boolean, ByVal mainForm As Form, ByVal isError As Boolean)
        Dim main As frmMain = TryCast(mainForm, frmMain)
        If main Is Nothing Then Return
        main.lblStatus.Text = text
        main.lblStatus.ForeColor = If(isError, Color.Red, SystemColors.ControlText)
        main.Cursor = If(isBusy, Cursors.WaitCursor, Cursors.Default)
        main.StatusStrip1.Refresh()
    End Sub

End Module
