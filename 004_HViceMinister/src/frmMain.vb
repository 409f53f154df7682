''' <summary>
''' メイン画面：各処理をメニューから呼び出すMDIコンテナ
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Text = SettingsMain.Setting.AppName & " Ver." & CommonValue.ApplicationVersion
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

End Class
