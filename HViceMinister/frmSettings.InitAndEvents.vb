' Builds and runs a settings dialog. The constructor first subscribes to the handy-terminal
' communication events and the five digit-count spinners. It then lays out the title, mirrors the
' tab pages into a tree menu and fills the combo boxes through SetCombobox, which reads captions
' from SettingsHb and warehouse rows from the Jet database. On Load the menu is expanded,
' LoadSettings runs, and only then does AssociateChageEvents run. Selection handlers enable or
' disable dependent controls and call Value_Changed, several of them only when the new index
' differs from the stored setting. Disposed detaches the communication handlers that the
' constructor attached.
Imports CommLib
Imports Common

Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form
    '通信クラス
    Private HtComm As New KeyenceHandy
    ''' <summary>
    ''' Set by txtHbPassword_TextChanged whenever the password text changes; nothing in this file
    ''' resets it, so once set it stays set for the life of the form.
    ''' </summary>
    Private IsChangingPassword As Boolean = False

    Friend WithEvents gBoxObterex As GroupBox

    ''' <summary>
    ''' InitializeComponent must run before the AddHandler calls because they reference
    ''' designer-created controls; each HtComm handler added here is removed again in
    ''' frmSettings_Disposed.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '通信イベントの設定
        AddHandler HtComm.OnConnected, AddressOf HtComm_OnConnected
        AddHandler HtComm.OnDisconnected, AddressOf HtComm_OnDisconnected
        AddHandler HtComm.OnProcedureCompleted, AddressOf HtComm_OnProcedureCompleted '送信完了イベント
        AddHandler HtComm.OnSearched, AddressOf HtComm_OnSearched
        '桁数変更イベントの設定
        AddHandler NumSyohinKeta.ValueChanged, AddressOf NumericUpDown_ValueChanged
        ' All five spinners share one handler, which finds its paired combo by comparing the
        ' sender's reference.
        AddHandler NumShiireKeta.ValueChanged, AddressOf NumericUpDown_ValueChanged
        AddHandler NumTokuiKeta.ValueChanged, AddressOf NumericUpDown_ValueChanged
        AddHandler NumSoukoKeta.ValueChanged, AddressOf NumericUpDown_ValueChanged
        AddHandler NumTantoKeta.ValueChanged, AddressOf NumericUpDown_ValueChanged

        ' Any start position other than CenterScreen becomes Manual, so the form opens at its
        ' Location value instead of a position chosen by Windows.
        If Me.StartPosition <> FormStartPosition.CenterScreen Then
            Me.StartPosition = FormStartPosition.Manual
        End If

        ' An exception anywhere below, including a database or conversion failure inside
        ' SetCombobox, is only shown in a message box; the constructor still returns, and every
        ' step after the failing one is skipped.
        Try
            ' Fixed title geometry replaces whatever the designer set; lblTitle is later rewritten
            ' with the selected tab's text.
            lblTitle.Location = New Point(229, 11)
            lblTitle.Size = New Size(563, 26)
            Me.TabControl.SizeMode = TabSizeMode.Fixed

            'TreeViewのセット
            Dim tvn1 As New TreeNode
            Dim tvn2 As New TreeNode

            ' The tree gets one root with one child per tab page, in tab order;
            ' TreeViewMenu_NodeMouseClick matches a child's text back to a tab, so page captions
            ' must stay unique.
            tvn1.Text = "設定"
            Me.TreeViewMenu.Nodes.Add(tvn1)

            For Each page As TabPage In Me.TabControl.TabPages
                tvn2 = New TreeNode
                tvn2.Text = page.Text
                tvn1.Nodes.Add(tvn2)
            Next

            ' Guard for a tab control with no pages, where index 0 would throw.
            If Me.TabControl.TabPages.Count > 0 Then
                Me.lblTitle.Text = Me.TabControl.TabPages(0).Text
            End If

            ' Combo items are filled here in the constructor, before the Load event calls
            ' LoadSettings.
            SetCombobox()

            'HB8未満なら部門3を無効
            If Common.SettingsHbVer.Setting.HbVersion < 15 Then
                ' A stored HbVersion of 14 disables the 部門3 checkboxes, while 15 or higher leaves
                ' them as the designer set them.
                Me.chkTokuiBun3.Enabled = False
                Me.chkShiireBun3.Enabled = False
                Me.chkSyoBun3.Enabled = False
                Me.chkBumon3.Enabled = False
            End If
            '部門4,5
            Me.chkTokuiBun4.Enabled = False
            ' The 部門4 and 部門5 checkboxes are disabled whatever the version or the UseAdvanceUnit
            ' setting.
            Me.chkTokuiBun5.Enabled = False
            Me.chkShiireBun4.Enabled = False
            Me.chkShiireBun5.Enabled = False
            Me.chkSyoBun4.Enabled = False
            Me.chkSyoBun5.Enabled = False
            Me.chkBumon4.Enabled = False
            Me.chkBumon5.Enabled = False
            ' Sets the starting state from the designer value of each spinner, because
            ' ValueChanged has not fired yet; for example a spinner at 0 leaves its conversion
            ' combo disabled until the value rises.
            If Me.NumSyohinKeta.Value = 0 Then Me.cmbSyohinKeta.Enabled = False
            If Me.NumShiireKeta.Value = 0 Then Me.cmbShiireKeta.Enabled = False
            If Me.NumTokuiKeta.Value = 0 Then Me.cmbTokuiKeta.Enabled = False
            If Me.NumSoukoKeta.Value = 0 Then Me.cmbSoukoKeta.Enabled = False
            If Me.NumTantoKeta.Value = 0 Then Me.cmbTantoKeta.Enabled = False

            ' This group is shown only for the Obterex application type.
            gBoxObterex.Visible = (SettingsMain.Setting.AppType = SettingsMain.ApplicationType.Obterex)
        Catch ex As Exception
            ' The message is shown and not rethrown, so the form can still open with partly filled
            ' controls.
            MessageBoxEx.Show(Me, ex.Message, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' コンボアイコンのセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetCombobox()

        'バーコード規格
        cmbBarCode.Items.Add("CODE39")
        ' cmbBarCode_SelectedIndexChanged compares SelectedIndex directly with
        ' SettingsMain.Barcode members and with SettingsMain.Setting.BarcodeType, so these five
        ' items must stay in that same order.
        cmbBarCode.Items.Add("CODE128")
        cmbBarCode.Items.Add("NW-7")
        cmbBarCode.Items.Add("JAN13")
        cmbBarCode.Items.Add("QRCode")

        'プリント名称
        cmbLabelMeisyo.Items.Add("通常")
        cmbLabelMeisyo.Items.Add("表示しない")
        cmbLabelMeisyo.Items.Add("拡大縮小")

        '檢索項目
        cmbSearch.Items.Add("使用コード")
        cmbSearch.Items.Add("商品コード")
        cmbSearch.Items.Add("検索コード")
        cmbSearch.Items.Add("商品名1")
        cmbSearch.Items.Add("商品名2")
        cmbSearch.Items.Add("商品名3")
        cmbSearch.Items.Add("商品名4")
        cmbSearch.Items.Add("商品名5")
        cmbSearch.Items.Add("仕入先")
        cmbSearch.Items.Add("使用単価")
        cmbSearch.Items.Add("更新日")

        '商品名空欄有効時の項目
        Me.chkListName1.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名１"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名１"), "商品名１")
        ' Each caption uses the dictionary value for the full-width-digit key when that key exists
        ' and the key text otherwise; if 商品名３ maps to a custom label, the third checkbox shows
        ' that label.
        Me.chkListName2.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名２"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名２"), "商品名２")
        Me.chkListName3.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名３"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名３"), "商品名３")
        Me.chkListName4.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名４"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名４"), "商品名４")
        Me.chkListName5.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名５"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名５"), "商品名５")

        'ハンディデータ消去
        cmbHtAfterData.Items.Add("削除する")
        cmbHtAfterData.Items.Add("何もしない")
        cmbHtAfterData.Items.Add("選択する")

        cmbHtUriDenSyu.Items.Add(New MyComboBoxItem(51, "掛売", 0))
        cmbHtUriDenSyu.Items.Add(New MyComboBoxItem(52, "現金売", 1))
        cmbHtUriDenSyu.Items.Add(New MyComboBoxItem(59, "仮売上", 2))

        cmbHtShiDenSyu.Items.Add(New MyComboBoxItem(11, "掛買", 0))
        cmbHtShiDenSyu.Items.Add(New MyComboBoxItem(12, "現金買", 1))
        cmbHtShiDenSyu.Items.Add(New MyComboBoxItem(19, "仮仕入", 2))

        cmbHtInputTanka.Items.Add("置き換える")
        cmbHtInputTanka.Items.Add("置き換えない")

        '商品名空欄有効時の項目
        Me.chkShowSyoName1.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名１"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名１"), "商品名１")
        Me.chkShowSyoName2.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名２"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名２"), "商品名２")
        Me.chkShowSyoName3.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名３"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名３"), "商品名３")
        Me.chkShowSyoName4.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名４"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名４"), "商品名４")
        Me.chkShowSyoName5.Text = If(SettingsHb.Setting.HbSyoLimitKomoku.ContainsKey("商品名５"), SettingsHb.Setting.HbSyoLimitKomoku.Item("商品名５"), "商品名５")

        '商品マスター制限項目
        For Each item As KeyValuePair(Of String, String) In SettingsHb.Setting.HbSyoLimitKomoku
            ' Each entry is shown as "key [value]", in the dictionary's enumeration order, and the
            ' drop-down width is widened afterwards to fit the longest text.
            cmbSyoKoumoku.Items.Add(item.Key & " [" & item.Value & "]")
        Next
        Common.CommonUtil.AdjustComboListWidth(cmbSyoKoumoku)

        For Each item As KeyValuePair(Of String, String) In SettingsHb.Setting.HbSyoLimitKomoku
            cmbRegexSyo.Items.Add(item.Key & " [" & item.Value & "]")
        Next
        Common.CommonUtil.AdjustComboListWidth(cmbRegexSyo)

        ' The same two arrays feed several combos, so changing either array changes all of them
        ' together.
        Dim SyoMstList As String() = New String() {"含む", "一致"}
        Dim SyoMst2List As String() = New String() {"取得する", "取得しない"}
        cmbGetSyoMst1.Items.AddRange(SyoMstList)
        cmbGetSyoMst2.Items.AddRange(SyoMst2List)
        cmbRegexSyoMst.Items.AddRange(SyoMst2List)

        '得意先マスター取得項目
        For Each item As KeyValuePair(Of String, String) In SettingsHb.Setting.HbTokuiLimitKomoku
            cmbTokuiKoumoku.Items.Add(item.Key & " [" & item.Value & "]")
        Next
        Common.CommonUtil.AdjustComboListWidth(cmbTokuiKoumoku)

        For Each item As KeyValuePair(Of String, String) In SettingsHb.Setting.HbTokuiLimitKomoku
            cmbRegexTokui.Items.Add(item.Key & " [" & item.Value & "]")
        Next
        Common.CommonUtil.AdjustComboListWidth(cmbRegexTokui)

        cmbGetTokuiMst1.Items.AddRange(SyoMstList)
        cmbGetTokuiMst2.Items.AddRange(SyoMst2List)
        cmbRegexTokuiMst.Items.AddRange(SyoMst2List)

        '処理形態
        cmbAppType.Items.Add("通　常")
        cmbAppType.Items.Add("タイプK")
        cmbAppType.Items.Add("タイプF")
        cmbAppType.Items.Add("タイプT")
        cmbAppType.Items.Add("タイプA")

        '桁数合わせ
        Dim KetaList As String() = New String() {"０埋め", "削除"}
        cmbSyohinKeta.Items.AddRange(KetaList)
        cmbShiireKeta.Items.AddRange(KetaList)
        cmbTokuiKeta.Items.AddRange(KetaList)
        cmbSoukoKeta.Items.Add("０埋め")
        cmbTantoKeta.Items.Add("０埋め")

        Dim listSyoCodeReplace As New List(Of String)
        Dim listRegi As New List(Of String)
        listSyoCodeReplace.Add("置換しない")
        listSyoCodeReplace.Add("摘要")
        listSyoCodeReplace.Add("予備摘要")
        listSyoCodeReplace.Add("予備数値")
        ' The three code-replacement combos receive identical lists, so a given index means the
        ' same choice in each of them.
        For Each strLine As String In listSyoCodeReplace
            cmbSyoCodeRep.Items.Add(strLine)
            cmbTokuiCodeRep.Items.Add(strLine)
            cmbShiireCodeRep.Items.Add(strLine)
        Next

        '登録項目
        listRegi.Add("送らない")
        listRegi.Add("摘要")
        listRegi.Add("予備摘要")
        listRegi.Add("予備数値")
        For Each strLine As String In listRegi
            cmbRegiSysDate.Items.Add(strLine)
            cmbRegiActualDate.Items.Add(strLine)
            cmbRegiReceiptNo.Items.Add(strLine)
            cmbRegiNo.Items.Add(strLine)
        Next

        '汎用
        'ふりがな
        cmbRegiKana.Items.Add("送らない")
        cmbRegiKana.Items.Add("検索コード")
        cmbRegiKana.Items.Add("名称１")
        cmbRegiKana.Items.Add("名称２")
        cmbRegiKana.Items.Add("名称３")
        cmbRegiKana.Items.Add("名称４")
        cmbRegiKana.Items.Add("名称５")

        cmbUseTank.Items.Add("標準単価")
        cmbUseTank.Items.Add("売価１")
        cmbUseTank.Items.Add("売価２")
        cmbUseTank.Items.Add("売価３")
        cmbUseTank.Items.Add("売価４")
        cmbUseTank.Items.Add("売価５")
        cmbUseTank.Items.Add("最新実績")
        cmbUseTankZero.Items.Add("送らない")
        cmbUseTankZero.Items.Add("標準単価")
        cmbUseTankZero.Items.Add("売価１")
        cmbUseTankZero.Items.Add("売価２")
        cmbUseTankZero.Items.Add("売価３")
        cmbUseTankZero.Items.Add("売価４")
        cmbUseTankZero.Items.Add("売価５")
        cmbUseTankZero.Items.Add("最新実績")
        '在庫照会
        '倉庫コード追加
        Dim listSouko As New List(Of Integer)
        ' The leading entries sit at position 0 in their combos, and their third argument is 0 to
        ' match.
        Dim item0 As New MyComboBoxItem("0", "送らない", 0)
        Dim item1 As New MyComboBoxItem("0", "全て", 0)
        listSouko.Add(-1)
        cmbSoukoCodeAdd.Items.Add(item0)
        cmbGetZaikoSouko.Items.Add(item1)
        ' The Using block disposes the database access object even when the query or the loop
        ' throws. The query sorts by the numeric value of コード, so code 10 comes after 9 rather
        ' than after 1.
        Using jadClass As New JetDbAccess(SettingsMain.Setting.strConnectLink)
            Dim dtSouko As DataTable = jadClass.GetDataTable("SELECT * FROM MST_SOUKO ORDER BY Cdbl([コード]);", "")
            ' If the query returns Nothing, both combos keep only their leading entry.
            If dtSouko IsNot Nothing Then
                Dim cnt As Integer = 1
                For Each row As DataRow In dtSouko.Rows
                    ' Convert.ToInt32 throws on a non-integer code, and that exception ends in the
                    ' constructor's message box.
                    listSouko.Add(Convert.ToInt32(row("コード")))
                    ' cnt starts at 1 so that each row's third argument equals its position in
                    ' both combos, directly after the leading entry.
                    item0 = New MyComboBoxItem(row("コード").ToString, row("名称").ToString, cnt)
                    cmbSoukoCodeAdd.Items.Add(item0)
                    ' The same item instance is added to both combos.
                    cmbGetZaikoSouko.Items.Add(item0)
                    cnt += 1
                Next
            End If
        End Using

        '帳表部門コード追加
        cmbBumonCodeAdd.Items.Add("送らない")
        cmbBumonCodeAdd.Items.Add("部門１ [" + SettingsHb.Setting.Bumon1Nm + "]")
        cmbBumonCodeAdd.Items.Add("部門２ [" + SettingsHb.Setting.Bumon2Nm + "]")
        cmbBumonCodeAdd.Items.Add("部門３ [" + SettingsHb.Setting.Bumon3Nm + "]")
        ' Indices 0 to 3 always exist; indices 4 and 5 exist only when UseAdvanceUnit is set, so a
        ' stored index of 4 has no matching item when it is off.
        If SettingsHb.Setting.UseAdvanceUnit Then
            '部門4,5
            cmbBumonCodeAdd.Items.Add("部門４ [" + SettingsHb.Setting.Bumon4Nm + "]")
            cmbBumonCodeAdd.Items.Add("部門５ [" + SettingsHb.Setting.Bumon5Nm + "]")
        End If

        '送り数量
        cmbSendSuryo.Items.Add("数量 [" + SettingsHb.Setting.UridenSuryo + "]")
        cmbSendSuryo.Items.Add("入数 [" + SettingsHb.Setting.UridenIrisuu + "]")
        cmbSendSuryo.Items.Add("箱数 [" + SettingsHb.Setting.UridenHakosu + "]")
        cmbSendSuryo.Items.Add("数値項目１ [" + SettingsHb.Setting.UridenSuuti1 + "]")
        cmbSendSuryo.Items.Add("数値項目２ [" + SettingsHb.Setting.UridenSuuti2 + "]")
        cmbSendSuryo.Items.Add("数値項目３ [" + SettingsHb.Setting.UridenSuuti3 + "]")
        cmbSendSuryo.Items.Add("数値項目４ [" + SettingsHb.Setting.UridenSuuti4 + "]")
        cmbSendSuryo.Items.Add("数値項目５ [" + SettingsHb.Setting.UridenSuuti5 + "]")
        cmbSendSuryo.Items.Add("数値項目６ [" + SettingsHb.Setting.UridenSuuti6 + "]")
        CommonUtil.AdjustComboListWidth(cmbSendSuryo)

        '乗算項目
        cmbMultiplier.Items.Add("何もしない")
        cmbMultiplier.Items.Add("入数 [" + SettingsHb.Setting.UridenIrisuu + "]")
        cmbMultiplier.Items.Add("数値項目１ [" + SettingsHb.Setting.UridenSuuti1 + "]")
        cmbMultiplier.Items.Add("数値項目２ [" + SettingsHb.Setting.UridenSuuti2 + "]")
        cmbMultiplier.Items.Add("数値項目３ [" + SettingsHb.Setting.UridenSuuti3 + "]")
        cmbMultiplier.Items.Add("数値項目４ [" + SettingsHb.Setting.UridenSuuti4 + "]")
        cmbMultiplier.Items.Add("数値項目５ [" + SettingsHb.Setting.UridenSuuti5 + "]")
        cmbMultiplier.Items.Add("数値項目６ [" + SettingsHb.Setting.UridenSuuti6 + "]")
        CommonUtil.AdjustComboListWidth(cmbMultiplier)

        cmbGetUriage.Items.Add("データベース")
        cmbGetUriage.Items.Add("テキスト")

        cmbGetMaster.Items.Add("データベース")
        cmbGetMaster.Items.Add("テキスト")

        '端数処理
        cmbHasuKbn.Items.Add("大臣に合わせる")
        cmbHasuKbn.Items.Add("切り捨て")
        cmbHasuKbn.Items.Add("切り上げ")
        cmbHasuKbn.Items.Add("四捨五入")

        cmbNyukin.Items.Add("作成しない")
        cmbNyukin.Items.Add("作成する")

        'HB_Login
        cmbHbLogin.Items.Add("起動中or最後のユーザー")
        cmbHbLogin.Items.Add("任意(起動時に入力)")
        cmbHbLogin.Items.Add("任意(指定ユーザー)")
        CommonUtil.AdjustComboListWidth(cmbHbLogin)

        '起動時のデータ選択方法
        cmbStartupSelectData.Items.Add("CTRLキー")
        cmbStartupSelectData.Items.Add("毎回選択")

        'HB8トランザクション名
        cmbTransaction.Items.Add("使用する")
        cmbTransaction.Items.Add("使用しない")

        '単価0命名
        cmbTanka0Mei.Items.Add("更新しない")
        cmbTanka0Mei.Items.Add("更新する")

        cmbHbSendTanka.Items.Add("送らない")
        cmbHbSendTanka.Items.Add("標準単価")
        cmbHbSendTanka.Items.Add("売価１")
        cmbHbSendTanka.Items.Add("売価２")
        cmbHbSendTanka.Items.Add("売価３")
        cmbHbSendTanka.Items.Add("売価４")
        cmbHbSendTanka.Items.Add("売価５")
        cmbHbSendTanka.Items.Add("最新実績")

        ' When the credit dictionary is empty, a 送らない entry is added to the shared settings
        ' dictionary itself, so cmbCredit always has at least one item and index 0 can mean not
        ' sending.
        If SettingsHb.Setting.HbUridenCredit.Count = 0 Then SettingsHb.Setting.HbUridenCredit.Add("送らない", "")
        For Each item As KeyValuePair(Of String, String) In SettingsHb.Setting.HbUridenCredit
            ' An entry with an empty value is shown as its key alone, without brackets.
            If String.IsNullOrEmpty(item.Value) Then
                cmbCredit.Items.Add(item.Key)
            Else
                cmbCredit.Items.Add(item.Key & " [" & item.Value & "]")
            End If
        Next
        CommonUtil.AdjustComboListWidth(cmbCredit)

    End Sub

    Private Sub frmSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' During handy-terminal transfer the user must confirm closing. The default button is No,
        ' which cancels the close; Yes, or no transfer in progress, lets the form close.
        If CommonValue.IsHandySendingAndReceiving Then
            If MessageBoxEx.Show(Me, "ハンディターミナルとの通信処理中です。" + vbCrLf + _
                               "このまま終了するとデータが破損する場合があります。" + vbCrLf + vbCrLf + _
                               "このまま処理を続行しますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' AssociateChageEvents runs after LoadSettings, so whatever it attaches is not yet attached
    ''' while LoadSettings fills the controls.
    ''' </summary>
    Private Sub F_Config_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TreeViewMenu.ExpandAll()

        '設定読み込み
        LoadSettings()

        '設定がファイルに反映されるよう、イベント登録
        AssociateChageEvents()

    End Sub

    ''' <summary>
    ''' メニューのノード変更時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TreeViewMenu_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewMenu.NodeMouseClick
        ' Selects the first tab whose text equals the clicked node's text; the root node matches
        ' no tab unless a page has the same caption, so clicking it leaves the current tab as it
        ' is.
        For i As Integer = 0 To TabControl.TabPages.Count - 1
            If TabControl.TabPages.Item(i).Text = e.Node.Text Then
                TabControl.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' キャンセルボタンで閉じられたら True
    ''' </summary>
    Public Property IsCancelled() As Boolean
        Get
            Return _IsCancelled
        End Get
        Set(ByVal value As Boolean)
            _IsCancelled = value
        End Set
    End Property

    ''' <summary>
    ''' Removing the handlers releases the event subscriptions between HtComm and this form, which
    ''' were registered in New.
    ''' </summary>
    Private Sub frmSettings_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' コンストラクタで登録した通信イベントを外し、ツールチップなどの部品を破棄する
        RemoveHandler HtComm.OnConnected, AddressOf HtComm_OnConnected
        RemoveHandler HtComm.OnDisconnected, AddressOf HtComm_OnDisconnected
        RemoveHandler HtComm.OnProcedureCompleted, AddressOf HtComm_OnProcedureCompleted
        RemoveHandler HtComm.OnSearched, AddressOf HtComm_OnSearched
        If components IsNot Nothing Then components.Dispose()
    End Sub

    ''' <summary>
    ''' タイトルを選択中のページ名にする
    ''' </summary>
    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl.SelectedIndexChanged
        ' SelectedTab is Nothing when there is no page, so the title is then left unchanged.
        If TabControl.SelectedTab IsNot Nothing Then
            lblTitle.Text = TabControl.SelectedTab.Text
        End If
    End Sub

    ''' <summary>
    ''' 桁数が0の時はコード変換方法を選べなくする
    ''' </summary>
    Private Sub NumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' CType throws if the sender is not a NumericUpDown. An unknown spinner leaves cmb as
        ' Nothing and changes nothing. Lowering NumSoukoKeta from 3 to 0 disables cmbSoukoKeta.
        Dim num As NumericUpDown = CType(sender, NumericUpDown)
        Dim cmb As ComboBox = Nothing
        Select Case True
            Case num Is NumSyohinKeta
                cmb = cmbSyohinKeta
            Case num Is NumShiireKeta
                cmb = cmbShiireKeta
            Case num Is NumTokuiKeta
                cmb = cmbTokuiKeta
            Case num Is NumSoukoKeta
                cmb = cmbSoukoKeta
            Case num Is NumTantoKeta
                cmb = cmbTantoKeta
        End Select
        If cmb IsNot Nothing Then cmb.Enabled = (num.Value > 0)
    End Sub

    ''' <summary>
    ''' 対象選択のチェックで条件欄を、ラジオボタンで選んだ条件の欄だけを入力可にする
    ''' </summary>
    Private Sub Checkbox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Every panel is recalculated on each call, whichever checkbox or radio button raised the
        ' event, so one handler can serve all of them before the change is reported.
        pnlSyoLimited.Enabled = chkGetSyoMst.Checked
        pnlLimit1.Enabled = rbtnSyoKoumoku.Checked
        pnlLimit2.Enabled = rbtnSyoCode.Checked
        pnlLimit3.Enabled = rbtnSyoRegex.Checked
        pnlTokuiLimited.Enabled = chkGetTokuiMst.Checked
        pnlLimit4.Enabled = rbtnTokuiKoumoku.Checked
        pnlLimit5.Enabled = rbtnTokuiCode.Checked
        pnlLimit6.Enabled = rbtnTokuiRegex.Checked
        Value_Changed(sender, e)
    End Sub

    ''' <summary>
    ''' パスワードが入力し直されたら、保存時に暗号化して書き込む
    ''' </summary>
    Private Sub txtHbPassword_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        IsChangingPassword = True
    End Sub

    ''' <summary>
    ''' 選んだバーコード規格の説明を表示する
    ''' </summary>
    Private Sub cmbBarCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBarCode.SelectedIndexChanged
        ' An index that matches no case, such as -1 when nothing is selected, leaves the previous
        ' description in place.
        Select Case cmbBarCode.SelectedIndex
            Case SettingsMain.Barcode.Code39
                lblBarCode.Text = "英数字と記号（- . $ / + % 空白）"
            Case SettingsMain.Barcode.Code128
                lblBarCode.Text = "ASCII文字すべて"
            Case SettingsMain.Barcode.NW7
                lblBarCode.Text = "数字と記号（- $ : / . +）"
            Case SettingsMain.Barcode.JAN
                lblBarCode.Text = "数字13桁（チェックデジットを含む）"
            Case SettingsMain.Barcode.QRCode
                lblBarCode.Text = "2次元コード"
        End Select
        ' 読込んだ値と違う時だけ変更とみなす（AssociateChageEvents に含まれないため）
        If cmbBarCode.SelectedIndex <> SettingsMain.Setting.BarcodeType Then Value_Changed(sender, e)
    End Sub

    Private Sub cmbLabelMeisyo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbLabelMeisyo.SelectedIndexChanged
        ' Reports a change only when the index differs from the stored LabelAutoSizing value.
        If cmbLabelMeisyo.SelectedIndex <> SettingsMain.Setting.LabelAutoSizing Then Value_Changed(sender, e)
    End Sub

    ''' <summary>
    ''' 部門コードを付加しない時は部門の入力欄を使えなくする
    ''' </summary>
    Private Sub cmbBumonCodeAdd_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbBumonCodeAdd.SelectedIndexChanged
        ' Index 0 (送らない) and -1 both disable the department input.
        txtRegiUriBumon.Enabled = (cmbBumonCodeAdd.SelectedIndex > 0)
    End Sub

    ''' <summary>
    ''' 金種名称を送らない時は名称欄を使えなくする
    ''' </summary>
    Private Sub cmbCredit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbCredit.SelectedIndexChanged
        ' Index 0 is the 送らない entry, or the first dictionary entry, and disables the name group;
        ' the change is reported only when the index differs from SendCredit.
        gboxMeisyo.Enabled = (cmbCredit.SelectedIndex > 0)
        If cmbCredit.SelectedIndex <> SettingsMain.Setting.SendCredit Then Value_Changed(sender, e)
    End Sub

    ''' <summary>
    ''' 指定ユーザーでログインする時だけユーザー名とパスワードを入力可にする
    ''' </summary>
    Private Sub cmbHbLogin_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHbLogin.SelectedIndexChanged
        ' The comparison uses SelectedIndex against the enum member, so the item order filled in
        ' SetCombobox must match SettingsMain.LoginProcess.
        Dim specify As Boolean = (cmbHbLogin.SelectedIndex = SettingsMain.LoginProcess.SpecifyUser)
        txtHbUserName.Enabled = specify
        txtHbPassword.Enabled = specify
    End Sub

    ''' <summary>
    ''' Accepts a backup value from 1 to 999 inclusive; 0 or 1000 returns False. This is the only
    ''' check made here.
    ''' </summary>
    Private Function DataCheck() As Boolean
        If numBackUpDate.Value < 1 OrElse numBackUpDate.Value > 999 Then
            Return False
        End If
        Return True
    End Function
End Class
