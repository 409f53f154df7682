''' <summary>
''' メイン画面：各処理をメニューから呼び出すMDIコンテナ
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Uses the version stored at Startup; the input manager lookup then fills lblManager.
    ''' </summary>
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
        ' Zero means no input manager is set, and the label keeps its designer text.
        If st.InputManagerCode = 0 Then Return
        Dim code As String = st.InputManagerCode.ToString()
        ' DigitMethod.Tanto 0 pads with zeros: code 7 with Digit.Tanto 4 becomes "0007"; any other
        ' method searches "7".
        If st.DigitMethod.Tanto = 0 Then code = code.PadLeft(st.Digit.Tanto, "0"c)
        ' Manager opens its own database connection when constructed; Using closes it as soon as
        ' the name is read.
        Using mgr As New Manager
            ' Name1 is read only after Read succeeded; a failed lookup clears the label.
            lblManager.Text = If(mgr.Read(code), "担当者：" & mgr.Name1, "")
        End Using
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 環境設定画面をMDI子画面として開く（MenuUtil がこの画面のステータスバーに書けるように）
    ''' </summary>
    Private Sub mnuSettingsOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSettingsOpen.Click
        ' A new instance opens on every click, so several settings windows can be open at once.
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
        ' The old connection is released before connecting again, so if the new attempt fails or
        ' is cancelled, hb stays Nothing and later menus connect again.
        If hb IsNot Nothing Then
            hb.Dispose()
            hb = Nothing
        End If
        ' The wait display covers the whole form while Connect runs on the UI thread.
        Dim wait As New WaitDisplay(Me)
        wait.IsAllCovered = True
        wait.ShowMessageAndWaitObject = True
        wait.WaitString = "会計データに接続しています..."
        wait.BallSize = 8
        wait.CircleSize = 60
        wait.Start()
        ' Lets the wait display paint before Connect blocks the message loop.
        Application.DoEvents()
        Try
            Dim h As New HbOdds
            h.ProgressBaseForm = Me
            ' Only a return of 1 counts as connected; every other value is reported as a cancelled
            ' selection.
            If h.Connect() <> 1 Then
                lblStatus.Text = "会計データの選択がキャンセルされました。"
                Return False
            End If
            h.GetHbSettings()
            SettingsHb.Save()
            ' hb is set only after the settings were fetched and saved, so an exception above
            ' leaves it Nothing.
            hb = h
            lblStatus.Text = "会計データに接続しました：" & h.HbDataPath
            Return True
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "会計データ接続", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Finally removes the wait display on every path, including the early Return and the
            ' error message.
            wait.Stop()
            wait.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' 取得する設定のマスタを会計データから LINK.dat へ取り込む（全件または前回取得以降の変更分）
    ''' </summary>
    Private Sub mnuHbMaster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHbMaster.Click
        ' Connects on demand; nothing more happens if that fails or is cancelled.
        If hb Is Nothing AndAlso Not HbConnect() Then Return
        ' Yes fetches everything, No only changes since the last fetch, and Cancel stops.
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
        ' Titles are fetched once for all masters in the loop.
        Dim titles As Dictionary(Of CommonValue.MasterType, String) = hb.GetTitle()
        Dim result As New System.Text.StringBuilder
        ' Only masters whose setting is True are fetched; with only CanGetTantoMst and
        ' CanGetSyoMst set, the loop runs twice.
        For Each m In masters.Where(Function(x) x.Value)
            ' An empty title from the accounting data falls back to the enum name.
            Dim title As String = If(String.IsNullOrEmpty(titles(m.Key)), m.Key.ToString(), titles(m.Key))
            ' Reset for each master, so an exception leaves 0 and the loop goes on to the next
            ' master.
            Dim ret As Integer = 0
            lblStatus.Text = title & "を取得しています..."
            Try
                ' Passes True for a full fetch only when Yes was chosen.
                ret = hb.GetHbMaster(m.Key, ans = DialogResult.Yes)
                ' 1 means fetched, -2 means no data, and any other value is reported as cancelled.
                result.AppendLine(title & "：" & If(ret = 1, "取得しました。", If(ret = -2, "取得するデータがありません。", "キャンセルされました。")))
            Catch ex As Exception
                result.AppendLine(title & "：" & ex.Message)
            End Try
            ' Only -1 stops the remaining masters, after its line is already in the summary; -2
            ' and exceptions continue.
            If ret = -1 Then Exit For
        Next
        lblStatus.Text = "マスタ取得が終了しました。"
        ' One summary for all masters instead of a message per master.
        MessageBox.Show(Me, result.ToString(), "マスタ取得")
    End Sub

    ''' <summary>
    ''' LINK.dat に取り込んだレジ売上の商品・得意先・担当者が会計データに登録されているか確認する
    ''' </summary>
    Private Sub mnuHbRegiCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHbRegiCheck.Click
        If hb Is Nothing AndAlso Not HbConnect() Then Return
        Try
            Dim ds As New DataSet
            ' Reads through the strConnectLink path, and Using closes it before the accounting
            ' check starts.
            Using db As New JetDbAccess(SettingsMain.Setting.strConnectLink)
                ' Each pair is a table name and its query; the three named tables together form
                ' the data set that RegiToHbMasterCheck receives. The customer query skips code 0.
                For Each q As String() In {New String() {"Syohin", "SELECT DISTINCT 商品コード, 商品名 FROM t_RegiUriMei;"},
                                           New String() {"Tokui", "SELECT DISTINCT 得意先コード FROM t_RegiUri WHERE 得意先コード > 0;"},
                                           New String() {"Tanto", "SELECT DISTINCT 担当者コード FROM t_RegiUri;"}}
                    Dim dt As DataTable = db.GetDataTable(q(1))
                    ' Nothing signals a failed query, and its error text becomes the exception
                    ' caught below.
                    If dt Is Nothing Then Throw New Exception(db.myError)
                    dt.TableName = q(0)
                    ds.Tables.Add(dt)
                Next
            End Using
            ' An empty string means every code was found; otherwise the returned text is shown as
            ' is.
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
        ' A MinValue from the calendar stops the deletion before anything is asked.
        If stDate = Date.MinValue Then Return
        Dim edDate As Date = PickDate("削除する伝票日付（終了）")
        If edDate = Date.MinValue Then Return
        ' Only OK proceeds; closing the box counts as cancel.
        If MessageBox.Show(Me, stDate.ToString("yyyy/MM/dd") & "から" & edDate.ToString("yyyy/MM/dd") & "の売上伝票・入金伝票を会計データから削除します。",
                           "伝票削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Return
        Dim result As New System.Text.StringBuilder
        ' Each deletion has its own Try, so a failure with the sales slips still lets the payment
        ' slips be deleted, and both outcomes are reported.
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

    ''' <summary>
    ''' Returns CalenderValue however the dialog was closed; Using disposes the dialog after the
    ''' value is read.
    ''' </summary>
    Private Function PickDate(ByVal title As String) As Date
        Using f As New frmCalender(Me)
            f.Text = title
            f.ShowDialog(Me)
            Return f.CalenderValue
        End Using
    End Function

#End Region

#Region "レジ"
    'レジ精算一覧（MDI子ウィンドウに一覧を表示する）
    Private frmRegiList As Form
    ''' <summary>
    ''' Kept so the list window is reused and so mnuRegiImport can read its selected row.
    ''' </summary>
    Private dgvRegi As DataGridViewEx

    ''' <summary>
    ''' Every Regi created here gets the main form as ProgressBaseForm.
    ''' </summary>
    Private Function NewRegi() As Regi
        Dim rg As New Regi
        rg.ProgressBaseForm = Me
        Return rg
    End Function

    ''' <summary>
    ''' The caption is the main form's title.
    ''' </summary>
    Private Sub RegiMessage(ByVal text As String, ByVal icon As MessageBoxIcon)
        MessageBox.Show(Me, text, Me.Text, MessageBoxButtons.OK, icon)
    End Sub

    Private Sub mnuRegiSysDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegiSysDate.Click
        Dim dt As DataTable
        Try
            Using rg As Regi = NewRegi()
                ' The database source asks how much to list; the text source reads
                ' PosDataOutPutFolder with no question.
                If SettingsMain.Setting.UriageGet = SettingsMain.DataType.Database Then
                    Dim ans As DialogResult = MessageBox.Show(Me, "全ての精算を表示しますか？" & vbCrLf & "（いいえ：過去３ヶ月分のみ）", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    ' Returning inside Using still disposes rg.
                    If ans = DialogResult.Cancel Then Return
                    dt = rg.GetSysDateFromDb(ans = DialogResult.Yes)
                Else
                    dt = rg.GetSysDateFromText(SettingsMain.Setting.PosDataOutPutFolder)
                End If
            End Using
            ' A Nothing table is turned into an exception so it reaches the same message as other
            ' failures.
            If dt Is Nothing Then
                Throw New System.Exception("精算一覧の取得に失敗しました。")
            End If
            ' The window is created on first use or after the user closed it; otherwise it is kept
            ' and only its data is replaced.
            If frmRegiList Is Nothing OrElse frmRegiList.IsDisposed Then
                dgvRegi = New DataGridViewEx
                dgvRegi.Dock = DockStyle.Fill
                ' Read-only with one full row selected at a time, so CurrentRow names exactly one
                ' settlement for mnuRegiImport.
                dgvRegi.ReadOnly = True
                dgvRegi.AllowUserToAddRows = False
                dgvRegi.MultiSelect = False
                dgvRegi.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                frmRegiList = New Form
                frmRegiList.Text = "レジ精算一覧"
                frmRegiList.MdiParent = Me
                frmRegiList.WindowState = FormWindowState.Maximized
                frmRegiList.Controls.Add(dgvRegi)
                frmRegiList.Show()
            End If
            ' DataSource is a DataTable, so each row's DataBoundItem is a DataRowView for the
            ' import.
            dgvRegi.DataSource = dt
            dgvRegi.AutoResizeColumns()
            frmRegiList.Activate()
        Catch ex As System.Exception
            RegiMessage(ex.Message, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub mnuRegiImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegiImport.Click
        ' Importing needs the list window still open with a current row.
        If dgvRegi Is Nothing OrElse dgvRegi.IsDisposed OrElse dgvRegi.CurrentRow Is Nothing Then
            RegiMessage("レジ精算一覧から取り込む精算を選択して下さい。", MessageBoxIcon.Information)
            Return
        End If
        Dim r As DataRowView = CType(dgvRegi.CurrentRow.DataBoundItem, DataRowView)
        ' The columns 日付, レジ番号 and 表示用日付 must exist in the table the list was filled from.
        Dim sysDate As DateTime = Convert.ToDateTime(r("日付"))
        Dim regiNo As Integer = Convert.ToInt32(r("レジ番号"))
        Try
            Me.Cursor = Cursors.WaitCursor
            Using rg As Regi = NewRegi()
                If SettingsMain.Setting.UriageGet = SettingsMain.DataType.Database Then
                    rg.PosDataBasePath = SettingsMain.Setting.PosDbFolder
                    rg.GetUriageDataFromDb(sysDate, regiNo)
                Else
                    ' A fourteen-digit timestamp plus a three-digit register number; register 7
                    ' gives a key ending in "007".
                    Dim key As String = sysDate.ToString("yyyyMMddHHmmss") & regiNo.ToString("000")
                    rg.GetUriageDataFromText(FindRegiFile("Uri_", key), FindRegiFile("UriMei_", key))
                End If
            End Using
            RegiMessage(r("表示用日付").ToString & " レジ" & regiNo & " の売上を取り込みました。", MessageBoxIcon.Information)
        Catch ex As System.Exception
            RegiMessage(ex.Message, MessageBoxIcon.Exclamation)
        Finally
            ' The cursor returns to default on success and failure alike.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 売上出力フォルダから、名前の数字（日付14桁＋レジ番号3桁）が精算と一致するファイルを探す。
    ''' 見つからない場合は存在しないパスを返し、Regi がファイル無しを知らせる
    ''' </summary>
    Private Function FindRegiFile(ByVal kind As String, ByVal key As String) As String
        ' Folder and name are concatenated, so the folder must end with a path separator.
        Dim folder As String = SettingsMain.Setting.PosDataOutPutFolder
        ' Only the top folder is searched, and the first file whose converted name equals the key
        ' wins.
        For Each f As String In IO.Directory.GetFiles(folder, "*" & kind & "*", IO.SearchOption.TopDirectoryOnly)
            If CommonUtil.NumericOnlyConvert(IO.Path.GetFileName(f)) = key Then
                Return f
            End If
        Next
        ' Kind and key with no extension, a path the folder listing did not return.
        Return folder & kind & key
    End Function

    Private Sub mnuRegiSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegiSend.Click
        Dim ans As DialogResult = MessageBox.Show(Me, "全てのマスタを転送しますか？" & vbCrLf & "（いいえ：転送フラグの立っているマスタのみ）", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If ans = DialogResult.Cancel Then Return
        Dim isAll As Boolean = (ans = DialogResult.Yes)
        Dim msg As String = ""
        Try
            Using rg As Regi = NewRegi()
                ' Delegates let both data sources share one sending loop in the same order:
                ' products, suppliers, customers, staff, product class 1, customer class 1, price
                ' history, current stock.
                Dim sendMasters As Func(Of Boolean)()
                If SettingsMain.Setting.MasterGet = SettingsMain.DataType.Database Then
                    ' The staff and the two class sends take no isAll argument.
                    sendMasters = {Function() rg.SendRegiSyohinToDb(isAll), Function() rg.SendRegiShiireToDb(isAll), Function() rg.SendRegiTokuiToDb(isAll), Function() rg.SendRegiTantoToDb(),
                            Function() rg.SendRegiSyoBun1ToDb(), Function() rg.SendRegiTokuiBun1ToDb(), Function() rg.SendRegiTankaRirekiToDb(isAll), Function() rg.SendRegiGenZaikoToDb(isAll)}
                Else
                    ' The CSV folder is set only for the text source, before any send runs.
                    rg.PosCsvPath = SettingsMain.Setting.PosCsvMasterFolder
                    sendMasters = {Function() rg.SendRegiSyohinToText(isAll), Function() rg.SendRegiShiireToText(isAll), Function() rg.SendRegiTokuiToText(isAll), Function() rg.SendRegiTantoToText(),
                            Function() rg.SendRegiSyoBun1ToText(), Function() rg.SendRegiTokuiBun1ToText(), Function() rg.SendRegiTankRirekiToText(isAll), Function() rg.SendRegiGenZaikoToText(isAll)}
                End If
                'データの無いマスタは知らせて次のマスタへ進む
                For Each sendMaster As Func(Of Boolean) In sendMasters
                    Try
                        ' The Boolean each send returns is not used.
                        sendMaster()
                    Catch ex As NothingDataException
                        msg &= ex.Message & vbCrLf
                    End Try
                Next
            End Using
            RegiMessage(msg & "マスタの転送が終了しました。", MessageBoxIcon.Information)
        Catch ex As CancelException
            RegiMessage(msg & ex.Message, MessageBoxIcon.Information)
        Catch ex As System.Exception
            RegiMessage(msg & ex.Message, MessageBoxIcon.Exclamation)
        End Try
    End Sub
#End Region

End Class
