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

    ''' <summary>
    ''' カレンダーで選んだ日付をステータスバーに表示する
    ''' </summary>
    Private Sub mnuCalendar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCalendar.Click
        Using cal As New frmCalender(Me)
            cal.MultiSelect = True
            cal.ShowDialog()
            lblStatus.Text = "選択日: " & String.Join(", ", cal.SelectDate.OrderBy(Function(d) d).Select(Function(d) d.ToString("yyyy/MM/dd")))
        End Using
    End Sub

End Class
