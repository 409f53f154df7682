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

    ''' <summary>
    ''' 環境設定画面をMDI子画面として開く（MenuUtil がこの画面のステータスバーに書けるように）
    ''' </summary>
    Private Sub mnuSettingsOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSettingsOpen.Click
        Dim frm As New frmSettings
        frm.MdiParent = Me
        frm.Show()
    End Sub

#Region "会計ソフト連携"
    ''' <summary>接続済みの会計ソフト連携（未接続は Nothing）</summary>
    Private hb As HbOdds

    Private Sub mnuHbConnect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHbConnect.Click
        HbConnect()
    End Sub

    ''' <summary>
    ''' 会計データに接続し、項目名・入力制限項目を設定に保存する（待機表示でメイン画面を覆う）
    ''' </summary>
    Private Function HbConnect() As Boolean
        If hb IsNot Nothing Then
            hb.Dispose()
            hb = Nothing
        End If
        Dim wait As New WaitDisplay(Me)
        wait.Start()
        Try
            Dim h As New HbOdds
            h.ProgressBaseForm = Me
            If h.Connect() <> 1 Then
                lblStatus.Text = "会計データの選択がキャンセルされました。"
                Return False
            End If
            h.GetHbSettings()
            SettingsHb.Save()
            hb = h
            lblStatus.Text = "会計データに接続しました：" & h.HbDataPath
            Return True
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "会計データ接続", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            wait.Stop()
            wait.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' 取得する設定のマスタを会計データから LINK.dat へ取り込む（全件または前回取得以降の変更分）
    ''' </summary>
    Private Sub mnuHbMaster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHbMaster.Click
        If hb Is Nothing AndAlso Not HbConnect() Then Return
        Dim ans As DialogResult = MessageBox.Show(Me, "全件取得しますか？" & vbCrLf & "（いいえ：前回取得以降に変更されたデータのみ）",
                                                  "マスタ取得", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If ans = DialogResult.Cancel Then Return
        Dim st As SettingsMain = SettingsMain.Setting
        ' 分類マスタを先に取り込む（得意先は登録済みの得意先分類だけを持つ）
        Dim masters As New Dictionary(Of CommonValue.MasterType, Boolean) From {
            {CommonValue.MasterType.SyohinBun1, st.CanGetSyoBun1Mst}, {CommonValue.MasterType.SyohinBun2, st.CanGetSyoBun2Mst},
            {CommonValue.MasterType.SyohinBun3, st.CanGetSyoBun3Mst}, {CommonValue.MasterType.SyohinBun4, st.CanGetSyoBun4Mst},
            {CommonValue.MasterType.SyohinBun5, st.CanGetSyoBun5Mst},
            {CommonValue.MasterType.ShiireBun1, st.CanGetShiireBun1Mst}, {CommonValue.MasterType.ShiireBun2, st.CanGetShiireBun2Mst},
            {CommonValue.MasterType.ShiireBun3, st.CanGetShiireBun3Mst}, {CommonValue.MasterType.ShiireBun4, st.CanGetShiireBun4Mst},
            {CommonValue.MasterType.ShiireBun5, st.CanGetShiireBun5Mst},
            {CommonValue.MasterType.TokuiBun1, st.CanGetTokuiBun1Mst}, {CommonValue.MasterType.TokuiBun2, st.CanGetTokuiBun2Mst},
            {CommonValue.MasterType.TokuiBun3, st.CanGetTokuiBun3Mst}, {CommonValue.MasterType.TokuiBun4, st.CanGetTokuiBun4Mst},
            {CommonValue.MasterType.TokuiBun5, st.CanGetTokuiBun5Mst},
            {CommonValue.MasterType.Bumon1, st.CanGetBumon1Mst}, {CommonValue.MasterType.Bumon2, st.CanGetBumon2Mst},
            {CommonValue.MasterType.Bumon3, st.CanGetBumon3Mst}, {CommonValue.MasterType.Bumon4, st.CanGetBumon4Mst},
            {CommonValue.MasterType.Bumon5, st.CanGetBumon5Mst},
            {CommonValue.MasterType.TantoBun1, st.CanGetTantoBun1Mst}, {CommonValue.MasterType.Tanto, st.CanGetTantoMst},
            {CommonValue.MasterType.Souko, st.CanGetSoukoMst}, {CommonValue.MasterType.Shiire, st.CanGetShiireMst},
            {CommonValue.MasterType.Tokui, st.CanGetTokuiMst}, {CommonValue.MasterType.Syohin, st.CanGetSyoMst},
            {CommonValue.MasterType.Nonyu, st.CanGetNounyusakiMst}, {CommonValue.MasterType.TankRireki, st.CanGetTankaRirekiMst},
            {CommonValue.MasterType.Zaiko, st.CanGetZaikoMst}}
        ' 取得日時は既存の HbMstLastDate.xml の要素へ書き込まれる
        If Not IO.File.Exists(HbMstLastDate.GetSettingFilePath()) Then HbMstLastDate.Save()
        Dim titles As Dictionary(Of CommonValue.MasterType, String) = hb.GetTitle()
        Dim result As New System.Text.StringBuilder
        For Each m In masters.Where(Function(x) x.Value)
            Dim title As String = If(String.IsNullOrEmpty(titles(m.Key)), m.Key.ToString(), titles(m.Key))
            Dim ret As Integer = 0
            lblStatus.Text = title & "を取得しています..."
            Try
                ret = hb.GetHbMaster(m.Key, ans = DialogResult.Yes)
                result.AppendLine(title & "：" & If(ret = 1, "取得しました。", If(ret = -2, "取得するデータがありません。", "キャンセルされました。")))
            Catch ex As Exception
                result.AppendLine(title & "：" & ex.Message)
            End Try
            If ret = -1 Then Exit For
        Next
        lblStatus.Text = "マスタ取得が終了しました。"
        MessageBox.Show(Me, result.ToString(), "マスタ取得")
    End Sub

    ''' <summary>
    ''' LINK.dat に取り込んだレジ売上の商品・得意先・担当者が会計データに登録されているか確認する
    ''' </summary>
    Private Sub mnuHbRegiCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHbRegiCheck.Click
        If hb Is Nothing AndAlso Not HbConnect() Then Return
        Try
            Dim ds As New DataSet
            Using db As New JetDbAccess(SettingsMain.Setting.strConnectLink)
                For Each q As String() In {New String() {"Syohin", "SELECT DISTINCT 商品コード, 商品名 FROM t_RegiUriMei;"},
                                           New String() {"Tokui", "SELECT DISTINCT 得意先コード FROM t_RegiUri WHERE 得意先コード > 0;"},
                                           New String() {"Tanto", "SELECT DISTINCT 担当者コード FROM t_RegiUri;"}}
                    Dim dt As DataTable = db.GetDataTable(q(1))
                    If dt Is Nothing Then Throw New Exception(db.myError)
                    dt.TableName = q(0)
                    ds.Tables.Add(dt)
                Next
            End Using
            Dim ret As String = hb.RegiToHbMasterCheck(ds)
            lblStatus.Text = "レジ売上のマスタ確認が終了しました。"
            MessageBox.Show(Me, If(ret = "", "レジ売上の商品・得意先・担当者はすべて会計データに登録されています。", ret), "レジ売上のマスタ確認")
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "レジ売上のマスタ確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' カレンダーで選んだ期間の売上伝票・入金伝票を会計データから削除する
    ''' </summary>
    Private Sub mnuHbDeleteDen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHbDeleteDen.Click
        If hb Is Nothing AndAlso Not HbConnect() Then Return
        Dim stDate As Date = PickDate("削除する伝票日付（開始）")
        If stDate = Date.MinValue Then Return
        Dim edDate As Date = PickDate("削除する伝票日付（終了）")
        If edDate = Date.MinValue Then Return
        If MessageBox.Show(Me, stDate.ToString("yyyy/MM/dd") & "から" & edDate.ToString("yyyy/MM/dd") & "の売上伝票・入金伝票を会計データから削除します。",
                           "伝票削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Return
        Dim result As New System.Text.StringBuilder
        Try
            hb.DeleteHbUriDen(stDate, edDate, CommonValue.DeleteConditionItem.NoItem, "")
            result.AppendLine("売上伝票を削除しました。")
        Catch ex As Exception
            result.AppendLine("売上伝票：" & ex.Message)
        End Try
        Try
            hb.DeleteHbNyukinDen(stDate, edDate, CommonValue.DeleteConditionItem.NoItem, "")
            result.AppendLine("入金伝票を削除しました。")
        Catch ex As Exception
            result.AppendLine("入金伝票：" & ex.Message)
        End Try
        lblStatus.Text = "伝票削除が終了しました。"
        MessageBox.Show(Me, result.ToString(), "伝票削除")
    End Sub

    Private Function PickDate(ByVal title As String) As Date
        Using f As New frmCalender(Me)
            f.Text = title
            f.ShowDialog(Me)
            Return f.CalenderValue
        End Using
    End Function
#End Region

End Class
