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
#Region "レジ"
    'レジ精算一覧（MDI子ウィンドウに一覧を表示する）
    Private frmRegiList As Form
    Private dgvRegi As DataGridViewEx

    Private Function NewRegi() As Regi
        Dim rg As New Regi
        rg.ProgressBaseForm = Me
        Return rg
    End Function

    Private Sub RegiMessage(ByVal text As String, ByVal icon As MessageBoxIcon)
        MessageBox.Show(Me, text, Me.Text, MessageBoxButtons.OK, icon)
    End Sub

    Private Sub mnuRegiSysDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegiSysDate.Click
        Dim dt As DataTable
        Try
            Using rg As Regi = NewRegi()
                If SettingsMain.Setting.UriageGet = SettingsMain.DataType.Database Then
                    Dim ans As DialogResult = MessageBox.Show(Me, "全ての精算を表示しますか？" & vbCrLf & "（いいえ：過去３ヶ月分のみ）", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    If ans = DialogResult.Cancel Then Return
                    dt = rg.GetSysDateFromDb(ans = DialogResult.Yes)
                Else
                    dt = rg.GetSysDateFromText(SettingsMain.Setting.PosDataOutPutFolder)
                End If
            End Using
            If dt Is Nothing Then
                Throw New System.Exception("精算一覧の取得に失敗しました。")
            End If
            If frmRegiList Is Nothing OrElse frmRegiList.IsDisposed Then
                dgvRegi = New DataGridViewEx
                dgvRegi.Dock = DockStyle.Fill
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
            dgvRegi.DataSource = dt
            dgvRegi.AutoResizeColumns()
            frmRegiList.Activate()
        Catch ex As System.Exception
            RegiMessage(ex.Message, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub mnuRegiImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegiImport.Click
        If dgvRegi Is Nothing OrElse dgvRegi.IsDisposed OrElse dgvRegi.CurrentRow Is Nothing Then
            RegiMessage("レジ精算一覧から取り込む精算を選択して下さい。", MessageBoxIcon.Information)
            Return
        End If
        Dim r As DataRowView = CType(dgvRegi.CurrentRow.DataBoundItem, DataRowView)
        Dim sysDate As DateTime = Convert.ToDateTime(r("日付"))
        Dim regiNo As Integer = Convert.ToInt32(r("レジ番号"))
        Try
            Me.Cursor = Cursors.WaitCursor
            Using rg As Regi = NewRegi()
                If SettingsMain.Setting.UriageGet = SettingsMain.DataType.Database Then
                    rg.PosDataBasePath = SettingsMain.Setting.PosDbFolder
                    rg.GetUriageDataFromDb(sysDate, regiNo)
                Else
                    Dim key As String = sysDate.ToString("yyyyMMddHHmmss") & regiNo.ToString("000")
                    rg.GetUriageDataFromText(FindRegiFile("Uri_", key), FindRegiFile("UriMei_", key))
                End If
            End Using
            RegiMessage(r("表示用日付").ToString & " レジ" & regiNo & " の売上を取り込みました。", MessageBoxIcon.Information)
        Catch ex As System.Exception
            RegiMessage(ex.Message, MessageBoxIcon.Exclamation)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' 売上出力フォルダから、名前の数字（日付14桁＋レジ番号3桁）が精算と一致するファイルを探す。
    ''' 見つからない場合は存在しないパスを返し、Regi がファイル無しを知らせる
    ''' </summary>
    Private Function FindRegiFile(ByVal kind As String, ByVal key As String) As String
        Dim folder As String = SettingsMain.Setting.PosDataOutPutFolder
        For Each f As String In IO.Directory.GetFiles(folder, "*" & kind & "*", IO.SearchOption.TopDirectoryOnly)
            If CommonUtil.NumericOnlyConvert(IO.Path.GetFileName(f)) = key Then
                Return f
            End If
        Next
        Return folder & kind & key
    End Function

    Private Sub mnuRegiSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRegiSend.Click
        Dim ans As DialogResult = MessageBox.Show(Me, "全てのマスタを転送しますか？" & vbCrLf & "（いいえ：転送フラグの立っているマスタのみ）", Me.Text, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If ans = DialogResult.Cancel Then Return
        Dim isAll As Boolean = (ans = DialogResult.Yes)
        Dim msg As String = ""
        Try
            Using rg As Regi = NewRegi()
                Dim jobs As Func(Of Boolean)()
                If SettingsMain.Setting.MasterGet = SettingsMain.DataType.Database Then
                    jobs = {Function() rg.SendRegiSyohinToDb(isAll), Function() rg.SendRegiShiireToDb(isAll), Function() rg.SendRegiTokuiToDb(isAll), Function() rg.SendRegiTantoToDb(),
                            Function() rg.SendRegiSyoBun1ToDb(), Function() rg.SendRegiTokuiBun1ToDb(), Function() rg.SendRegiTankaRirekiToDb(isAll), Function() rg.SendRegiGenZaikoToDb(isAll)}
                Else
                    rg.PosCsvPath = SettingsMain.Setting.PosCsvMasterFolder
                    jobs = {Function() rg.SendRegiSyohinToText(isAll), Function() rg.SendRegiShiireToText(isAll), Function() rg.SendRegiTokuiToText(isAll), Function() rg.SendRegiTantoToText(),
                            Function() rg.SendRegiSyoBun1ToText(), Function() rg.SendRegiTokuiBun1ToText(), Function() rg.SendRegiTankRirekiToText(isAll), Function() rg.SendRegiGenZaikoToText(isAll)}
                End If
                'データの無いマスタは知らせて次のマスタへ進む
                For Each job As Func(Of Boolean) In jobs
                    Try
                        job()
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
