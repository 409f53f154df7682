''' <summary>
''' メイン画面：各処理をメニューから呼び出すMDIコンテナ
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Text = SettingsMain.Setting.AppName & " Ver." & CommonValue.ApplicationVersion
        ShowInputManager()
    End Sub

    ''' <summary>
    ''' 入力担当者（SettingsMain.InputManagerCode）が設定されていれば、その名称をステータスバーに表示する。
    ''' コードは担当者マスタの取込と同じく、桁数指定（前ゼロ）のときは前ゼロを付けて探す。
    ''' </summary>
    Private Sub ShowInputManager()
        Dim st As SettingsMain = SettingsMain.Setting
        If st.InputManagerCode = 0 Then Return
        Dim code As String = st.InputManagerCode.ToString()
        If st.DigitMethod.Tanto = 0 Then code = code.PadLeft(st.Digit.Tanto, "0"c)
        Using mgr As New Manager
            lblManager.Text = If(mgr.Read(code), "担当者：" & mgr.Name1, "")
        End Using
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

End Class
