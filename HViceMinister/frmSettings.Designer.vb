Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TreeViewMenu = New System.Windows.Forms.TreeView
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbtnDelete = New System.Windows.Forms.RadioButton
        Me.rbtnTrash = New System.Windows.Forms.RadioButton
        Me.numBackUpDate = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.numDecimalDigit = New System.Windows.Forms.NumericUpDown
        Me.chkGetNumeric = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkListName5 = New System.Windows.Forms.CheckBox
        Me.chkListName4 = New System.Windows.Forms.CheckBox
        Me.chkListName3 = New System.Windows.Forms.CheckBox
        Me.chkListName2 = New System.Windows.Forms.CheckBox
        Me.chkListName1 = New System.Windows.Forms.CheckBox
        Me.chkListKensaku = New System.Windows.Forms.CheckBox
        Me.chkListShiire = New System.Windows.Forms.CheckBox
        Me.chkListEditDate = New System.Windows.Forms.CheckBox
        Me.chkListUseTanka = New System.Windows.Forms.CheckBox
        Me.chkListUseCode = New System.Windows.Forms.CheckBox
        Me.chkListSyoCode = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chkShowSyoName5 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoName4 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoName3 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoName2 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoName1 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBun2 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBun1 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoKensaku = New System.Windows.Forms.CheckBox
        Me.chkShowSyoCode = New System.Windows.Forms.CheckBox
        Me.chkShowSyoHasu = New System.Windows.Forms.CheckBox
        Me.chkShowSyoEditDate = New System.Windows.Forms.CheckBox
        Me.chkShowSyoIrisu = New System.Windows.Forms.CheckBox
        Me.chkShowSyoTani = New System.Windows.Forms.CheckBox
        Me.chkShowSyoZei = New System.Windows.Forms.CheckBox
        Me.chkShowSyoJisseki = New System.Windows.Forms.CheckBox
        Me.chkShowSyoGenka = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBaika5 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBaika4 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBaika3 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBaika2 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoBaika1 = New System.Windows.Forms.CheckBox
        Me.chkShowSyoTanka = New System.Windows.Forms.CheckBox
        Me.chkShowSyoUseTanka = New System.Windows.Forms.CheckBox
        Me.chkShowSyoUseCode = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.pagePrint = New System.Windows.Forms.TabPage
        Me.lblBarCode = New System.Windows.Forms.Label
        Me.chkPrtDialog = New System.Windows.Forms.CheckBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.lbl71 = New System.Windows.Forms.Label
        Me.lbl70 = New System.Windows.Forms.Label
        Me.pageDir = New System.Windows.Forms.TabPage
        Me.btnRegiTextMaster = New System.Windows.Forms.Button
        Me.btnRegiTextData = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnRegiDb = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.btnHtBackUp = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnHtSend = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnHtRecv = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnDbBk = New System.Windows.Forms.Button
        Me.btnDb = New System.Windows.Forms.Button
        Me.lbl81 = New System.Windows.Forms.Label
        Me.lbl80 = New System.Windows.Forms.Label
        Me.pageBackUp = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pageHandy = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.GBox5 = New System.Windows.Forms.GroupBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lbl53 = New System.Windows.Forms.Label
        Me.lbl52 = New System.Windows.Forms.Label
        Me.lbl51 = New System.Windows.Forms.Label
        Me.GBox6 = New System.Windows.Forms.GroupBox
        Me.lbl61 = New System.Windows.Forms.Label
        Me.lbl60 = New System.Windows.Forms.Label
        Me.lbl62 = New System.Windows.Forms.Label
        Me.lbl63 = New System.Windows.Forms.Label
        Me.lbl64 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnSendDen = New System.Windows.Forms.Button
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnPortSearch = New System.Windows.Forms.Button
        Me.pageGetMaster = New System.Windows.Forms.TabPage
        Me.GBox10 = New System.Windows.Forms.GroupBox
        Me.lbl36 = New System.Windows.Forms.Label
        Me.NumTantoKeta = New System.Windows.Forms.NumericUpDown
        Me.lbl35 = New System.Windows.Forms.Label
        Me.NumSoukoKeta = New System.Windows.Forms.NumericUpDown
        Me.lbl34 = New System.Windows.Forms.Label
        Me.NumTokuiKeta = New System.Windows.Forms.NumericUpDown
        Me.lbl33 = New System.Windows.Forms.Label
        Me.NumShiireKeta = New System.Windows.Forms.NumericUpDown
        Me.lbl32 = New System.Windows.Forms.Label
        Me.NumSyohinKeta = New System.Windows.Forms.NumericUpDown
        Me.lbl30 = New System.Windows.Forms.Label
        Me.lbl31 = New System.Windows.Forms.Label
        Me.lbl29 = New System.Windows.Forms.Label
        Me.lbl28 = New System.Windows.Forms.Label
        Me.lbl27 = New System.Windows.Forms.Label
        Me.chkSouko = New System.Windows.Forms.CheckBox
        Me.chkSyohin = New System.Windows.Forms.CheckBox
        Me.chkGenZaiko = New System.Windows.Forms.CheckBox
        Me.chkSyoBun1 = New System.Windows.Forms.CheckBox
        Me.chkTankaRireki = New System.Windows.Forms.CheckBox
        Me.chkSyoBun2 = New System.Windows.Forms.CheckBox
        Me.chkSyoBun3 = New System.Windows.Forms.CheckBox
        Me.chkNounyu = New System.Windows.Forms.CheckBox
        Me.chkSyoBun4 = New System.Windows.Forms.CheckBox
        Me.chkSyoBun5 = New System.Windows.Forms.CheckBox
        Me.chkBumon5 = New System.Windows.Forms.CheckBox
        Me.chkTantoBun1 = New System.Windows.Forms.CheckBox
        Me.chkBumon3 = New System.Windows.Forms.CheckBox
        Me.chkTanto = New System.Windows.Forms.CheckBox
        Me.chkBumon4 = New System.Windows.Forms.CheckBox
        Me.chkTokui = New System.Windows.Forms.CheckBox
        Me.chkTokuiBun1 = New System.Windows.Forms.CheckBox
        Me.chkTokuiBun2 = New System.Windows.Forms.CheckBox
        Me.chkShiireBun5 = New System.Windows.Forms.CheckBox
        Me.chkTokuiBun3 = New System.Windows.Forms.CheckBox
        Me.chkBumon2 = New System.Windows.Forms.CheckBox
        Me.chkShiireBun4 = New System.Windows.Forms.CheckBox
        Me.chkBumon1 = New System.Windows.Forms.CheckBox
        Me.chkTokuiBun4 = New System.Windows.Forms.CheckBox
        Me.chkShiireBun3 = New System.Windows.Forms.CheckBox
        Me.chkTokuiBun5 = New System.Windows.Forms.CheckBox
        Me.chkShiire = New System.Windows.Forms.CheckBox
        Me.chkShiireBun1 = New System.Windows.Forms.CheckBox
        Me.chkShiireBun2 = New System.Windows.Forms.CheckBox
        Me.pageMasterList = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.pageAcquisitionLimit = New System.Windows.Forms.TabPage
        Me.pnlTokuiLimited = New System.Windows.Forms.Panel
        Me.pnlLimit5 = New System.Windows.Forms.Panel
        Me.pnlLimit4 = New System.Windows.Forms.Panel
        Me.rbtnTokuiRegex = New System.Windows.Forms.RadioButton
        Me.pnlLimit6 = New System.Windows.Forms.Panel
        Me.Label45 = New System.Windows.Forms.Label
        Me.rbtnTokuiCode = New System.Windows.Forms.RadioButton
        Me.rbtnTokuiKoumoku = New System.Windows.Forms.RadioButton
        Me.chkGetTokuiMst = New System.Windows.Forms.CheckBox
        Me.chkGetSyoMst = New System.Windows.Forms.CheckBox
        Me.pnlSyoLimited = New System.Windows.Forms.Panel
        Me.pnlLimit1 = New System.Windows.Forms.Panel
        Me.pnlLimit3 = New System.Windows.Forms.Panel
        Me.pnlLimit2 = New System.Windows.Forms.Panel
        Me.Label38 = New System.Windows.Forms.Label
        Me.rbtnSyoKoumoku = New System.Windows.Forms.RadioButton
        Me.rbtnSyoRegex = New System.Windows.Forms.RadioButton
        Me.rbtnSyoCode = New System.Windows.Forms.RadioButton
        Me.pageRegiHb1 = New System.Windows.Forms.TabPage
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pageRegiHb2 = New System.Windows.Forms.TabPage
        Me.Label20 = New System.Windows.Forms.Label
        Me.gboxMeisyo = New System.Windows.Forms.GroupBox
        Me.lbl18 = New System.Windows.Forms.Label
        Me.lbl17 = New System.Windows.Forms.Label
        Me.lbl16 = New System.Windows.Forms.Label
        Me.lbl15 = New System.Windows.Forms.Label
        Me.pageOther = New System.Windows.Forms.TabPage
        Me.gBoxObterex = New System.Windows.Forms.GroupBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.pageHosyu = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbtnConfig6 = New System.Windows.Forms.RadioButton
        Me.rbtnConfig5 = New System.Windows.Forms.RadioButton
        Me.rbtnConfig4 = New System.Windows.Forms.RadioButton
        Me.rbtnConfig3 = New System.Windows.Forms.RadioButton
        Me.rbtnConfig2 = New System.Windows.Forms.RadioButton
        Me.rbtnConfig1 = New System.Windows.Forms.RadioButton
        Me.btnDelConfig = New System.Windows.Forms.Button
        Me.btnConfigBackup = New System.Windows.Forms.Button
        Me.Label77 = New System.Windows.Forms.Label
        Me.btnDbBackup = New System.Windows.Forms.Button
        Me.Label76 = New System.Windows.Forms.Label
        Me.btnDbOptimize = New System.Windows.Forms.Button
        Me.Label75 = New System.Windows.Forms.Label
        Me.btnDbEdit = New System.Windows.Forms.Button
        Me.Label73 = New System.Windows.Forms.Label
        Me.btnDelData = New System.Windows.Forms.Button
        Me.Label72 = New System.Windows.Forms.Label
        Me.btnLinkedTable = New System.Windows.Forms.Button
        Me.Label71 = New System.Windows.Forms.Label
        Me.btnHbOddsKill = New System.Windows.Forms.Button
        Me.Label70 = New System.Windows.Forms.Label
        Me.lblTitle = New HViceMinister.GradationLabel
        Me.cmbLabel = New HViceMinister.ComboboxEx
        Me.cmbSearch = New HViceMinister.ComboboxEx
        Me.cmbLabelMeisyo = New HViceMinister.ComboboxEx
        Me.cmbBarCode = New HViceMinister.ComboboxEx
        Me.cmbReport = New HViceMinister.ComboboxEx
        Me.txtRegiTextMaster = New HViceMinister.TextBoxEx
        Me.txtRegiTextData = New HViceMinister.TextBoxEx
        Me.txtRegiDb = New HViceMinister.TextBoxEx
        Me.txtHtBackup = New HViceMinister.TextBoxEx
        Me.txtHtSend = New HViceMinister.TextBoxEx
        Me.txtHtRecv = New HViceMinister.TextBoxEx
        Me.txtDbBkFolder = New HViceMinister.TextBoxEx
        Me.txtDbFolder = New HViceMinister.TextBoxEx
        Me.cmbHtInputTanka = New HViceMinister.ComboboxEx
        Me.cmbHtShiDenSyu = New HViceMinister.ComboboxEx
        Me.cmbHtUriDenSyu = New HViceMinister.ComboboxEx
        Me.cmbHtAfterData = New HViceMinister.ComboboxEx
        Me.txtHtRcvItaku = New HViceMinister.TextBoxEx
        Me.txtHtRcvFurikae = New HViceMinister.TextBoxEx
        Me.txtHtRcvTana = New HViceMinister.TextBoxEx
        Me.txtHtRcvUri = New HViceMinister.TextBoxEx
        Me.txtHtRcvShiire = New HViceMinister.TextBoxEx
        Me.txtSndMstSouko = New HViceMinister.TextBoxEx
        Me.txtSndMstTanto = New HViceMinister.TextBoxEx
        Me.txtSndMstTokui = New HViceMinister.TextBoxEx
        Me.txtSndMstShiire = New HViceMinister.TextBoxEx
        Me.txtSndMstSyohin = New HViceMinister.TextBoxEx
        Me.txtDenNo = New HViceMinister.TextBoxEx
        Me.txtPorNo = New HViceMinister.TextBoxEx
        Me.cmbTantoKeta = New HViceMinister.ComboboxEx
        Me.cmbSoukoKeta = New HViceMinister.ComboboxEx
        Me.cmbTokuiKeta = New HViceMinister.ComboboxEx
        Me.cmbShiireKeta = New HViceMinister.ComboboxEx
        Me.cmbSyohinKeta = New HViceMinister.ComboboxEx
        Me.txtLimitedTokuiCode = New HViceMinister.TextBoxEx
        Me.txtChkTokui = New HViceMinister.TextBoxEx
        Me.cmbGetTokuiMst1 = New HViceMinister.ComboboxEx
        Me.cmbTokuiKoumoku = New HViceMinister.ComboboxEx
        Me.cmbGetTokuiMst2 = New HViceMinister.ComboboxEx
        Me.txtLimitedTokuiRegex = New HViceMinister.TextBoxEx
        Me.cmbRegexTokui = New HViceMinister.ComboboxEx
        Me.cmbRegexTokuiMst = New HViceMinister.ComboboxEx
        Me.txtChkSyohin = New HViceMinister.TextBoxEx
        Me.cmbGetSyoMst1 = New HViceMinister.ComboboxEx
        Me.cmbGetSyoMst2 = New HViceMinister.ComboboxEx
        Me.cmbSyoKoumoku = New HViceMinister.ComboboxEx
        Me.txtLimitedSyoRegex = New HViceMinister.TextBoxEx
        Me.cmbRegexSyoMst = New HViceMinister.ComboboxEx
        Me.cmbRegexSyo = New HViceMinister.ComboboxEx
        Me.txtLimitedSyoCode = New HViceMinister.TextBoxEx
        Me.txtHbPassword = New HViceMinister.TextBoxEx
        Me.cmbStartupSelectData = New HViceMinister.ComboboxEx
        Me.cmbTransaction = New HViceMinister.ComboboxEx
        Me.cmbHasuKbn = New HViceMinister.ComboboxEx
        Me.cmbGetMaster = New HViceMinister.ComboboxEx
        Me.cmbGetUriage = New HViceMinister.ComboboxEx
        Me.cmbMultiplier = New HViceMinister.ComboboxEx
        Me.cmbSendSuryo = New HViceMinister.ComboboxEx
        Me.cmbGetZaikoSouko = New HViceMinister.ComboboxEx
        Me.cmbTokuiCodeRep = New HViceMinister.ComboboxEx
        Me.cmbShiireCodeRep = New HViceMinister.ComboboxEx
        Me.cmbBumonCodeAdd = New HViceMinister.ComboboxEx
        Me.cmbSoukoCodeAdd = New HViceMinister.ComboboxEx
        Me.cmbSyoCodeRep = New HViceMinister.ComboboxEx
        Me.cmbUseTankZero = New HViceMinister.ComboboxEx
        Me.cmbUseTank = New HViceMinister.ComboboxEx
        Me.cmbRegiKana = New HViceMinister.ComboboxEx
        Me.cmbAppType = New HViceMinister.ComboboxEx
        Me.cmbRegiActualDate = New HViceMinister.ComboboxEx
        Me.cmbRegiNo = New HViceMinister.ComboboxEx
        Me.cmbHbLogin = New HViceMinister.ComboboxEx
        Me.cmbNyukin = New HViceMinister.ComboboxEx
        Me.cmbRegiReceiptNo = New HViceMinister.ComboboxEx
        Me.cmbRegiSysDate = New HViceMinister.ComboboxEx
        Me.txtHbUserName = New HViceMinister.TextBoxEx
        Me.txtRegiUriBumon = New HViceMinister.TextBoxEx
        Me.txtRegiUriTokui = New HViceMinister.TextBoxEx
        Me.cmbCredit = New HViceMinister.ComboboxEx
        Me.txtTokuiMst = New HViceMinister.TextBoxEx
        Me.txtSyoMst = New HViceMinister.TextBoxEx
        Me.txtSyoBunMst = New HViceMinister.TextBoxEx
        Me.txtTokuiBunMst = New HViceMinister.TextBoxEx
        Me.txtTanto = New HViceMinister.TextBoxEx
        Me.txtShiireMst = New HViceMinister.TextBoxEx
        Me.txtGenZaikoMst = New HViceMinister.TextBoxEx
        Me.txtTokuiTankMst = New HViceMinister.TextBoxEx
        Me.txtEMoneyNm = New HViceMinister.TextBoxEx
        Me.txtCouponNm = New HViceMinister.TextBoxEx
        Me.txtSyohinkenNm = New HViceMinister.TextBoxEx
        Me.txtCreditNm = New HViceMinister.TextBoxEx
        Me.cmbHbSendTanka = New HViceMinister.ComboboxEx
        Me.cmbTanka0Mei = New HViceMinister.ComboboxEx
        Me.txtItakuFooter1 = New HViceMinister.TextBoxEx
        Me.txtItakuHeader2 = New HViceMinister.TextBoxEx
        Me.txtItakuHeader1 = New HViceMinister.TextBoxEx
        Me.txtItakuTitle = New HViceMinister.TextBoxEx
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numBackUpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numDecimalDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.pagePrint.SuspendLayout()
        Me.pageDir.SuspendLayout()
        Me.pageBackUp.SuspendLayout()
        Me.pageHandy.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GBox5.SuspendLayout()
        Me.GBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.pageGetMaster.SuspendLayout()
        Me.GBox10.SuspendLayout()
        CType(Me.NumTantoKeta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumSoukoKeta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumTokuiKeta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumShiireKeta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumSyohinKeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageMasterList.SuspendLayout()
        Me.pageAcquisitionLimit.SuspendLayout()
        Me.pnlTokuiLimited.SuspendLayout()
        Me.pnlLimit5.SuspendLayout()
        Me.pnlLimit4.SuspendLayout()
        Me.pnlLimit6.SuspendLayout()
        Me.pnlSyoLimited.SuspendLayout()
        Me.pnlLimit1.SuspendLayout()
        Me.pnlLimit3.SuspendLayout()
        Me.pnlLimit2.SuspendLayout()
        Me.pageRegiHb1.SuspendLayout()
        Me.pageRegiHb2.SuspendLayout()
        Me.gboxMeisyo.SuspendLayout()
        Me.pageOther.SuspendLayout()
        Me.gBoxObterex.SuspendLayout()
        Me.pageHosyu.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnApply, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(525, 454)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(269, 31)
        Me.TableLayoutPanel1.TabIndex = 137
        Me.TableLayoutPanel1.TabStop = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(3, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(83, 25)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "O　K"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(181, 3)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(85, 25)
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "適　用(&A)"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(92, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(83, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TreeViewMenu
        '
        Me.TreeViewMenu.Location = New System.Drawing.Point(12, 11)
        Me.TreeViewMenu.Name = "TreeViewMenu"
        Me.TreeViewMenu.Size = New System.Drawing.Size(211, 435)
        Me.TreeViewMenu.TabIndex = 138
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnDelete)
        Me.GroupBox2.Controls.Add(Me.rbtnTrash)
        Me.GroupBox2.Location = New System.Drawing.Point(234, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(181, 67)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.ToolTip.SetToolTip(Me.GroupBox2, "設定値を超えた古いバックアップファイルを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "起動時に削除するかゴミ箱へ移動するかを選択します。")
        '
        'rbtnDelete
        '
        Me.rbtnDelete.AutoSize = True
        Me.rbtnDelete.Location = New System.Drawing.Point(21, 40)
        Me.rbtnDelete.Name = "rbtnDelete"
        Me.rbtnDelete.Size = New System.Drawing.Size(66, 16)
        Me.rbtnDelete.TabIndex = 1
        Me.rbtnDelete.TabStop = True
        Me.rbtnDelete.Text = "削除する"
        Me.rbtnDelete.UseVisualStyleBackColor = True
        '
        'rbtnTrash
        '
        Me.rbtnTrash.AutoSize = True
        Me.rbtnTrash.Location = New System.Drawing.Point(21, 18)
        Me.rbtnTrash.Name = "rbtnTrash"
        Me.rbtnTrash.Size = New System.Drawing.Size(103, 16)
        Me.rbtnTrash.TabIndex = 0
        Me.rbtnTrash.TabStop = True
        Me.rbtnTrash.Text = "ゴミ箱に移動する"
        Me.rbtnTrash.UseVisualStyleBackColor = True
        '
        'numBackUpDate
        '
        Me.numBackUpDate.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numBackUpDate.Location = New System.Drawing.Point(164, 53)
        Me.numBackUpDate.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numBackUpDate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBackUpDate.Name = "numBackUpDate"
        Me.numBackUpDate.Size = New System.Drawing.Size(46, 22)
        Me.numBackUpDate.TabIndex = 5
        Me.numBackUpDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.numBackUpDate, "起動時に古いファイルから設定した値にします。")
        Me.numBackUpDate.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(290, 133)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(85, 13)
        Me.Label30.TabIndex = 57
        Me.Label30.Text = "割引端数処理"
        Me.ToolTip.SetToolTip(Me.Label30, "割引時の端数処理方法を指定します。")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtTokuiMst)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.txtSyoMst)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.txtSyoBunMst)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.txtTokuiBunMst)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.txtTanto)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.txtShiireMst)
        Me.GroupBox4.Controls.Add(Me.txtGenZaikoMst)
        Me.GroupBox4.Controls.Add(Me.txtTokuiTankMst)
        Me.GroupBox4.Location = New System.Drawing.Point(309, 22)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(221, 229)
        Me.GroupBox4.TabIndex = 61
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "送信マスタファイル名"
        Me.ToolTip.SetToolTip(Me.GroupBox4, "レジに転送するテキストマスタファイル名です。")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(14, 21)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(42, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "商　品"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(14, 47)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "商品分類"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(14, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "得意先分類"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(14, 99)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(46, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "得意先"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(14, 151)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "担当者"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(14, 125)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(46, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "仕入先"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(14, 177)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "得意先別単価"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(14, 203)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "現在庫"
        '
        'numDecimalDigit
        '
        Me.numDecimalDigit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numDecimalDigit.Location = New System.Drawing.Point(473, 235)
        Me.numDecimalDigit.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numDecimalDigit.Name = "numDecimalDigit"
        Me.numDecimalDigit.Size = New System.Drawing.Size(40, 20)
        Me.numDecimalDigit.TabIndex = 22
        Me.ToolTip.SetToolTip(Me.numDecimalDigit, "未登録商品を転送する場合の明細単価小数桁を指定します。")
        '
        'chkGetNumeric
        '
        Me.chkGetNumeric.AutoSize = True
        Me.chkGetNumeric.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGetNumeric.Location = New System.Drawing.Point(367, 75)
        Me.chkGetNumeric.Name = "chkGetNumeric"
        Me.chkGetNumeric.Size = New System.Drawing.Size(98, 16)
        Me.chkGetNumeric.TabIndex = 37
        Me.chkGetNumeric.Text = "数値として取得"
        Me.ToolTip.SetToolTip(Me.chkGetNumeric, "販売大臣のコード設定が「数値のみ」だった場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "頭の０を削除して数値として値を取得します。")
        Me.chkGetNumeric.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkListName5)
        Me.GroupBox6.Controls.Add(Me.chkListName4)
        Me.GroupBox6.Controls.Add(Me.chkListName3)
        Me.GroupBox6.Controls.Add(Me.chkListName2)
        Me.GroupBox6.Controls.Add(Me.chkListName1)
        Me.GroupBox6.Controls.Add(Me.chkListKensaku)
        Me.GroupBox6.Controls.Add(Me.chkListShiire)
        Me.GroupBox6.Controls.Add(Me.chkListEditDate)
        Me.GroupBox6.Controls.Add(Me.chkListUseTanka)
        Me.GroupBox6.Controls.Add(Me.chkListUseCode)
        Me.GroupBox6.Controls.Add(Me.chkListSyoCode)
        Me.GroupBox6.Location = New System.Drawing.Point(34, 234)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(433, 92)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "商品リスト表示項目"
        Me.ToolTip.SetToolTip(Me.GroupBox6, "商品の選択リストに表示する項目を選択します。")
        '
        'chkListName5
        '
        Me.chkListName5.AutoSize = True
        Me.chkListName5.Location = New System.Drawing.Point(332, 42)
        Me.chkListName5.Name = "chkListName5"
        Me.chkListName5.Size = New System.Drawing.Size(66, 16)
        Me.chkListName5.TabIndex = 0
        Me.chkListName5.Text = "商品名5"
        Me.chkListName5.UseVisualStyleBackColor = True
        '
        'chkListName4
        '
        Me.chkListName4.AutoSize = True
        Me.chkListName4.Location = New System.Drawing.Point(253, 42)
        Me.chkListName4.Name = "chkListName4"
        Me.chkListName4.Size = New System.Drawing.Size(66, 16)
        Me.chkListName4.TabIndex = 0
        Me.chkListName4.Text = "商品名4"
        Me.chkListName4.UseVisualStyleBackColor = True
        '
        'chkListName3
        '
        Me.chkListName3.AutoSize = True
        Me.chkListName3.Location = New System.Drawing.Point(174, 42)
        Me.chkListName3.Name = "chkListName3"
        Me.chkListName3.Size = New System.Drawing.Size(66, 16)
        Me.chkListName3.TabIndex = 0
        Me.chkListName3.Text = "商品名3"
        Me.chkListName3.UseVisualStyleBackColor = True
        '
        'chkListName2
        '
        Me.chkListName2.AutoSize = True
        Me.chkListName2.Location = New System.Drawing.Point(95, 42)
        Me.chkListName2.Name = "chkListName2"
        Me.chkListName2.Size = New System.Drawing.Size(66, 16)
        Me.chkListName2.TabIndex = 0
        Me.chkListName2.Text = "商品名2"
        Me.chkListName2.UseVisualStyleBackColor = True
        '
        'chkListName1
        '
        Me.chkListName1.AutoSize = True
        Me.chkListName1.Location = New System.Drawing.Point(16, 42)
        Me.chkListName1.Name = "chkListName1"
        Me.chkListName1.Size = New System.Drawing.Size(66, 16)
        Me.chkListName1.TabIndex = 0
        Me.chkListName1.Text = "商品名1"
        Me.chkListName1.UseVisualStyleBackColor = True
        '
        'chkListKensaku
        '
        Me.chkListKensaku.AutoSize = True
        Me.chkListKensaku.Location = New System.Drawing.Point(174, 18)
        Me.chkListKensaku.Name = "chkListKensaku"
        Me.chkListKensaku.Size = New System.Drawing.Size(75, 16)
        Me.chkListKensaku.TabIndex = 0
        Me.chkListKensaku.Text = "検索コード"
        Me.chkListKensaku.UseVisualStyleBackColor = True
        '
        'chkListShiire
        '
        Me.chkListShiire.AutoSize = True
        Me.chkListShiire.Location = New System.Drawing.Point(16, 66)
        Me.chkListShiire.Name = "chkListShiire"
        Me.chkListShiire.Size = New System.Drawing.Size(60, 16)
        Me.chkListShiire.TabIndex = 0
        Me.chkListShiire.Text = "仕入先"
        Me.chkListShiire.UseVisualStyleBackColor = True
        '
        'chkListEditDate
        '
        Me.chkListEditDate.AutoSize = True
        Me.chkListEditDate.Location = New System.Drawing.Point(174, 66)
        Me.chkListEditDate.Name = "chkListEditDate"
        Me.chkListEditDate.Size = New System.Drawing.Size(60, 16)
        Me.chkListEditDate.TabIndex = 0
        Me.chkListEditDate.Text = "更新日"
        Me.chkListEditDate.UseVisualStyleBackColor = True
        '
        'chkListUseTanka
        '
        Me.chkListUseTanka.AutoSize = True
        Me.chkListUseTanka.Location = New System.Drawing.Point(95, 66)
        Me.chkListUseTanka.Name = "chkListUseTanka"
        Me.chkListUseTanka.Size = New System.Drawing.Size(72, 16)
        Me.chkListUseTanka.TabIndex = 0
        Me.chkListUseTanka.Text = "使用単価"
        Me.chkListUseTanka.UseVisualStyleBackColor = True
        '
        'chkListUseCode
        '
        Me.chkListUseCode.AutoSize = True
        Me.chkListUseCode.Enabled = False
        Me.chkListUseCode.Location = New System.Drawing.Point(16, 18)
        Me.chkListUseCode.Name = "chkListUseCode"
        Me.chkListUseCode.Size = New System.Drawing.Size(75, 16)
        Me.chkListUseCode.TabIndex = 0
        Me.chkListUseCode.Text = "使用コード"
        Me.chkListUseCode.UseVisualStyleBackColor = True
        '
        'chkListSyoCode
        '
        Me.chkListSyoCode.AutoSize = True
        Me.chkListSyoCode.Location = New System.Drawing.Point(95, 18)
        Me.chkListSyoCode.Name = "chkListSyoCode"
        Me.chkListSyoCode.Size = New System.Drawing.Size(75, 16)
        Me.chkListSyoCode.TabIndex = 0
        Me.chkListSyoCode.Text = "商品コード"
        Me.chkListSyoCode.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkShowSyoName5)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoName4)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoName3)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoName2)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoName1)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBun2)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBun1)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoKensaku)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoCode)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoHasu)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoEditDate)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoIrisu)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoTani)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoZei)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoJisseki)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoGenka)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBaika5)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBaika4)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBaika3)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBaika2)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoBaika1)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoTanka)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoUseTanka)
        Me.GroupBox7.Controls.Add(Me.chkShowSyoUseCode)
        Me.GroupBox7.Location = New System.Drawing.Point(20, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(471, 163)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "商品マスタ"
        Me.ToolTip.SetToolTip(Me.GroupBox7, "販売大臣から取得した商品マスタのリストを表示します。")
        '
        'chkShowSyoName5
        '
        Me.chkShowSyoName5.AutoSize = True
        Me.chkShowSyoName5.Location = New System.Drawing.Point(370, 44)
        Me.chkShowSyoName5.Name = "chkShowSyoName5"
        Me.chkShowSyoName5.Size = New System.Drawing.Size(66, 16)
        Me.chkShowSyoName5.TabIndex = 0
        Me.chkShowSyoName5.Text = "商品名5"
        Me.chkShowSyoName5.UseVisualStyleBackColor = True
        '
        'chkShowSyoName4
        '
        Me.chkShowSyoName4.AutoSize = True
        Me.chkShowSyoName4.Location = New System.Drawing.Point(279, 44)
        Me.chkShowSyoName4.Name = "chkShowSyoName4"
        Me.chkShowSyoName4.Size = New System.Drawing.Size(66, 16)
        Me.chkShowSyoName4.TabIndex = 0
        Me.chkShowSyoName4.Text = "商品名4"
        Me.chkShowSyoName4.UseVisualStyleBackColor = True
        '
        'chkShowSyoName3
        '
        Me.chkShowSyoName3.AutoSize = True
        Me.chkShowSyoName3.Location = New System.Drawing.Point(191, 44)
        Me.chkShowSyoName3.Name = "chkShowSyoName3"
        Me.chkShowSyoName3.Size = New System.Drawing.Size(66, 16)
        Me.chkShowSyoName3.TabIndex = 0
        Me.chkShowSyoName3.Text = "商品名3"
        Me.chkShowSyoName3.UseVisualStyleBackColor = True
        '
        'chkShowSyoName2
        '
        Me.chkShowSyoName2.AutoSize = True
        Me.chkShowSyoName2.Location = New System.Drawing.Point(103, 44)
        Me.chkShowSyoName2.Name = "chkShowSyoName2"
        Me.chkShowSyoName2.Size = New System.Drawing.Size(66, 16)
        Me.chkShowSyoName2.TabIndex = 0
        Me.chkShowSyoName2.Text = "商品名2"
        Me.chkShowSyoName2.UseVisualStyleBackColor = True
        '
        'chkShowSyoName1
        '
        Me.chkShowSyoName1.AutoSize = True
        Me.chkShowSyoName1.Location = New System.Drawing.Point(14, 44)
        Me.chkShowSyoName1.Name = "chkShowSyoName1"
        Me.chkShowSyoName1.Size = New System.Drawing.Size(66, 16)
        Me.chkShowSyoName1.TabIndex = 0
        Me.chkShowSyoName1.Text = "商品名1"
        Me.chkShowSyoName1.UseVisualStyleBackColor = True
        '
        'chkShowSyoBun2
        '
        Me.chkShowSyoBun2.AutoSize = True
        Me.chkShowSyoBun2.Location = New System.Drawing.Point(370, 22)
        Me.chkShowSyoBun2.Name = "chkShowSyoBun2"
        Me.chkShowSyoBun2.Size = New System.Drawing.Size(78, 16)
        Me.chkShowSyoBun2.TabIndex = 0
        Me.chkShowSyoBun2.Text = "商品分類2"
        Me.chkShowSyoBun2.UseVisualStyleBackColor = True
        '
        'chkShowSyoBun1
        '
        Me.chkShowSyoBun1.AutoSize = True
        Me.chkShowSyoBun1.Location = New System.Drawing.Point(279, 22)
        Me.chkShowSyoBun1.Name = "chkShowSyoBun1"
        Me.chkShowSyoBun1.Size = New System.Drawing.Size(78, 16)
        Me.chkShowSyoBun1.TabIndex = 0
        Me.chkShowSyoBun1.Text = "商品分類1"
        Me.chkShowSyoBun1.UseVisualStyleBackColor = True
        '
        'chkShowSyoKensaku
        '
        Me.chkShowSyoKensaku.AutoSize = True
        Me.chkShowSyoKensaku.Location = New System.Drawing.Point(191, 22)
        Me.chkShowSyoKensaku.Name = "chkShowSyoKensaku"
        Me.chkShowSyoKensaku.Size = New System.Drawing.Size(75, 16)
        Me.chkShowSyoKensaku.TabIndex = 0
        Me.chkShowSyoKensaku.Text = "検索コード"
        Me.chkShowSyoKensaku.UseVisualStyleBackColor = True
        '
        'chkShowSyoCode
        '
        Me.chkShowSyoCode.AutoSize = True
        Me.chkShowSyoCode.Location = New System.Drawing.Point(103, 22)
        Me.chkShowSyoCode.Name = "chkShowSyoCode"
        Me.chkShowSyoCode.Size = New System.Drawing.Size(75, 16)
        Me.chkShowSyoCode.TabIndex = 0
        Me.chkShowSyoCode.Text = "商品コード"
        Me.chkShowSyoCode.UseVisualStyleBackColor = True
        '
        'chkShowSyoHasu
        '
        Me.chkShowSyoHasu.AutoSize = True
        Me.chkShowSyoHasu.Location = New System.Drawing.Point(14, 132)
        Me.chkShowSyoHasu.Name = "chkShowSyoHasu"
        Me.chkShowSyoHasu.Size = New System.Drawing.Size(72, 16)
        Me.chkShowSyoHasu.TabIndex = 0
        Me.chkShowSyoHasu.Text = "端数処理"
        Me.chkShowSyoHasu.UseVisualStyleBackColor = True
        '
        'chkShowSyoEditDate
        '
        Me.chkShowSyoEditDate.AutoSize = True
        Me.chkShowSyoEditDate.Location = New System.Drawing.Point(103, 132)
        Me.chkShowSyoEditDate.Name = "chkShowSyoEditDate"
        Me.chkShowSyoEditDate.Size = New System.Drawing.Size(60, 16)
        Me.chkShowSyoEditDate.TabIndex = 0
        Me.chkShowSyoEditDate.Text = "更新日"
        Me.chkShowSyoEditDate.UseVisualStyleBackColor = True
        '
        'chkShowSyoIrisu
        '
        Me.chkShowSyoIrisu.AutoSize = True
        Me.chkShowSyoIrisu.Location = New System.Drawing.Point(370, 110)
        Me.chkShowSyoIrisu.Name = "chkShowSyoIrisu"
        Me.chkShowSyoIrisu.Size = New System.Drawing.Size(48, 16)
        Me.chkShowSyoIrisu.TabIndex = 0
        Me.chkShowSyoIrisu.Text = "入数"
        Me.chkShowSyoIrisu.UseVisualStyleBackColor = True
        '
        'chkShowSyoTani
        '
        Me.chkShowSyoTani.AutoSize = True
        Me.chkShowSyoTani.Location = New System.Drawing.Point(279, 110)
        Me.chkShowSyoTani.Name = "chkShowSyoTani"
        Me.chkShowSyoTani.Size = New System.Drawing.Size(48, 16)
        Me.chkShowSyoTani.TabIndex = 0
        Me.chkShowSyoTani.Text = "単位"
        Me.chkShowSyoTani.UseVisualStyleBackColor = True
        '
        'chkShowSyoZei
        '
        Me.chkShowSyoZei.AutoSize = True
        Me.chkShowSyoZei.Location = New System.Drawing.Point(191, 110)
        Me.chkShowSyoZei.Name = "chkShowSyoZei"
        Me.chkShowSyoZei.Size = New System.Drawing.Size(60, 16)
        Me.chkShowSyoZei.TabIndex = 0
        Me.chkShowSyoZei.Text = "税区分"
        Me.chkShowSyoZei.UseVisualStyleBackColor = True
        '
        'chkShowSyoJisseki
        '
        Me.chkShowSyoJisseki.AutoSize = True
        Me.chkShowSyoJisseki.Location = New System.Drawing.Point(103, 110)
        Me.chkShowSyoJisseki.Name = "chkShowSyoJisseki"
        Me.chkShowSyoJisseki.Size = New System.Drawing.Size(72, 16)
        Me.chkShowSyoJisseki.TabIndex = 0
        Me.chkShowSyoJisseki.Text = "最新実績"
        Me.chkShowSyoJisseki.UseVisualStyleBackColor = True
        '
        'chkShowSyoGenka
        '
        Me.chkShowSyoGenka.AutoSize = True
        Me.chkShowSyoGenka.Location = New System.Drawing.Point(14, 110)
        Me.chkShowSyoGenka.Name = "chkShowSyoGenka"
        Me.chkShowSyoGenka.Size = New System.Drawing.Size(48, 16)
        Me.chkShowSyoGenka.TabIndex = 0
        Me.chkShowSyoGenka.Text = "原価"
        Me.chkShowSyoGenka.UseVisualStyleBackColor = True
        '
        'chkShowSyoBaika5
        '
        Me.chkShowSyoBaika5.AutoSize = True
        Me.chkShowSyoBaika5.Location = New System.Drawing.Point(370, 88)
        Me.chkShowSyoBaika5.Name = "chkShowSyoBaika5"
        Me.chkShowSyoBaika5.Size = New System.Drawing.Size(54, 16)
        Me.chkShowSyoBaika5.TabIndex = 0
        Me.chkShowSyoBaika5.Text = "売価5"
        Me.chkShowSyoBaika5.UseVisualStyleBackColor = True
        '
        'chkShowSyoBaika4
        '
        Me.chkShowSyoBaika4.AutoSize = True
        Me.chkShowSyoBaika4.Location = New System.Drawing.Point(279, 88)
        Me.chkShowSyoBaika4.Name = "chkShowSyoBaika4"
        Me.chkShowSyoBaika4.Size = New System.Drawing.Size(54, 16)
        Me.chkShowSyoBaika4.TabIndex = 0
        Me.chkShowSyoBaika4.Text = "売価4"
        Me.chkShowSyoBaika4.UseVisualStyleBackColor = True
        '
        'chkShowSyoBaika3
        '
        Me.chkShowSyoBaika3.AutoSize = True
        Me.chkShowSyoBaika3.Location = New System.Drawing.Point(191, 88)
        Me.chkShowSyoBaika3.Name = "chkShowSyoBaika3"
        Me.chkShowSyoBaika3.Size = New System.Drawing.Size(54, 16)
        Me.chkShowSyoBaika3.TabIndex = 0
        Me.chkShowSyoBaika3.Text = "売価3"
        Me.chkShowSyoBaika3.UseVisualStyleBackColor = True
        '
        'chkShowSyoBaika2
        '
        Me.chkShowSyoBaika2.AutoSize = True
        Me.chkShowSyoBaika2.Location = New System.Drawing.Point(103, 88)
        Me.chkShowSyoBaika2.Name = "chkShowSyoBaika2"
        Me.chkShowSyoBaika2.Size = New System.Drawing.Size(54, 16)
        Me.chkShowSyoBaika2.TabIndex = 0
        Me.chkShowSyoBaika2.Text = "売価2"
        Me.chkShowSyoBaika2.UseVisualStyleBackColor = True
        '
        'chkShowSyoBaika1
        '
        Me.chkShowSyoBaika1.AutoSize = True
        Me.chkShowSyoBaika1.Location = New System.Drawing.Point(14, 88)
        Me.chkShowSyoBaika1.Name = "chkShowSyoBaika1"
        Me.chkShowSyoBaika1.Size = New System.Drawing.Size(54, 16)
        Me.chkShowSyoBaika1.TabIndex = 0
        Me.chkShowSyoBaika1.Text = "売価1"
        Me.chkShowSyoBaika1.UseVisualStyleBackColor = True
        '
        'chkShowSyoTanka
        '
        Me.chkShowSyoTanka.AutoSize = True
        Me.chkShowSyoTanka.Location = New System.Drawing.Point(103, 66)
        Me.chkShowSyoTanka.Name = "chkShowSyoTanka"
        Me.chkShowSyoTanka.Size = New System.Drawing.Size(72, 16)
        Me.chkShowSyoTanka.TabIndex = 0
        Me.chkShowSyoTanka.Text = "標準単価"
        Me.chkShowSyoTanka.UseVisualStyleBackColor = True
        '
        'chkShowSyoUseTanka
        '
        Me.chkShowSyoUseTanka.AutoSize = True
        Me.chkShowSyoUseTanka.Location = New System.Drawing.Point(14, 66)
        Me.chkShowSyoUseTanka.Name = "chkShowSyoUseTanka"
        Me.chkShowSyoUseTanka.Size = New System.Drawing.Size(72, 16)
        Me.chkShowSyoUseTanka.TabIndex = 0
        Me.chkShowSyoUseTanka.Text = "使用単価"
        Me.chkShowSyoUseTanka.UseVisualStyleBackColor = True
        '
        'chkShowSyoUseCode
        '
        Me.chkShowSyoUseCode.AutoSize = True
        Me.chkShowSyoUseCode.Enabled = False
        Me.chkShowSyoUseCode.Location = New System.Drawing.Point(14, 22)
        Me.chkShowSyoUseCode.Name = "chkShowSyoUseCode"
        Me.chkShowSyoUseCode.Size = New System.Drawing.Size(75, 16)
        Me.chkShowSyoUseCode.TabIndex = 0
        Me.chkShowSyoUseCode.Text = "使用コード"
        Me.chkShowSyoUseCode.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 23)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "レジデータ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 23)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "レジCSV"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 23)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "レジDB"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        InitializePagesPrintToGetMaster()
        InitializePagesGetMasterToHosyu()
        InitializeHosyuButtonsAndInputs()
        InitializeInputsAndForm()
    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numBackUpDate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl71 As System.Windows.Forms.Label
    Friend WithEvents cmbReport As HViceMinister.ComboboxEx
    Friend WithEvents lbl70 As System.Windows.Forms.Label
    Friend WithEvents cmbLabel As HViceMinister.ComboboxEx
    Friend WithEvents TreeViewMenu As System.Windows.Forms.TreeView
    Friend WithEvents lblTitle As HViceMinister.GradationLabel
    Friend WithEvents pagePrint As System.Windows.Forms.TabPage
    Friend WithEvents pageBackUp As System.Windows.Forms.TabPage
    Friend WithEvents rbtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnTrash As System.Windows.Forms.RadioButton
    Friend WithEvents chkPrtDialog As System.Windows.Forms.CheckBox
    Friend WithEvents btnDbBk As System.Windows.Forms.Button
    Friend WithEvents btnDb As System.Windows.Forms.Button
    Friend WithEvents lbl81 As System.Windows.Forms.Label
    Friend WithEvents lbl80 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As HViceMinister.TextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As HViceMinister.TextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As HViceMinister.TextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As HViceMinister.TextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As HViceMinister.TextBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents TabControl As System.Windows.Forms.TabControl
    Private WithEvents pageDir As System.Windows.Forms.TabPage
    Friend WithEvents pageHandy As System.Windows.Forms.TabPage
    Friend WithEvents btnHtBackUp As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnHtSend As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnHtRecv As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents btnPortSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPorNo As HViceMinister.TextBoxEx
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents btnSendDen As System.Windows.Forms.Button
    Friend WithEvents txtDenNo As HViceMinister.TextBoxEx
    Friend WithEvents txtHtBackup As HViceMinister.TextBoxEx
    Friend WithEvents txtHtSend As HViceMinister.TextBoxEx
    Friend WithEvents txtHtRecv As HViceMinister.TextBoxEx
    Friend WithEvents txtDbBkFolder As HViceMinister.TextBoxEx
    Friend WithEvents txtDbFolder As HViceMinister.TextBoxEx
    Friend WithEvents txtRegiDb As HViceMinister.TextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pageGetMaster As System.Windows.Forms.TabPage
    Friend WithEvents pageAcquisitionLimit As System.Windows.Forms.TabPage
    Friend WithEvents chkSouko As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyohin As System.Windows.Forms.CheckBox
    Friend WithEvents chkGenZaiko As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyoBun1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTankaRireki As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyoBun2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyoBun3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNounyu As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyoBun4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSyoBun5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBumon5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTantoBun1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBumon3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTanto As System.Windows.Forms.CheckBox
    Friend WithEvents chkBumon4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokui As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokuiBun1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokuiBun2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShiireBun5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokuiBun3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBumon2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShiireBun4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBumon1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokuiBun4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShiireBun3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTokuiBun5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShiire As System.Windows.Forms.CheckBox
    Friend WithEvents chkShiireBun1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShiireBun2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlTokuiLimited As System.Windows.Forms.Panel
    Friend WithEvents cmbTokuiKoumoku As HViceMinister.ComboboxEx
    Friend WithEvents cmbGetTokuiMst2 As HViceMinister.ComboboxEx
    Friend WithEvents cmbGetTokuiMst1 As HViceMinister.ComboboxEx
    Friend WithEvents txtChkTokui As HViceMinister.TextBoxEx
    Friend WithEvents txtLimitedTokuiCode As HViceMinister.TextBoxEx
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents rbtnTokuiCode As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnTokuiKoumoku As System.Windows.Forms.RadioButton
    Friend WithEvents chkGetTokuiMst As System.Windows.Forms.CheckBox
    Friend WithEvents chkGetSyoMst As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSyoLimited As System.Windows.Forms.Panel
    Friend WithEvents txtLimitedSyoCode As HViceMinister.TextBoxEx
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cmbSyoKoumoku As HViceMinister.ComboboxEx
    Friend WithEvents rbtnSyoKoumoku As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSyoCode As System.Windows.Forms.RadioButton
    Friend WithEvents txtChkSyohin As HViceMinister.TextBoxEx
    Friend WithEvents cmbGetSyoMst2 As HViceMinister.ComboboxEx
    Friend WithEvents cmbGetSyoMst1 As HViceMinister.ComboboxEx
    Friend WithEvents txtLimitedSyoRegex As HViceMinister.TextBoxEx
    Friend WithEvents rbtnSyoRegex As System.Windows.Forms.RadioButton
    Friend WithEvents txtLimitedTokuiRegex As HViceMinister.TextBoxEx
    Friend WithEvents rbtnTokuiRegex As System.Windows.Forms.RadioButton
    Friend WithEvents cmbRegexTokui As HViceMinister.ComboboxEx
    Friend WithEvents cmbRegexSyo As HViceMinister.ComboboxEx
    Friend WithEvents GBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTantoKeta As HViceMinister.ComboboxEx
    Friend WithEvents lbl36 As System.Windows.Forms.Label
    Friend WithEvents NumTantoKeta As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSoukoKeta As HViceMinister.ComboboxEx
    Friend WithEvents lbl35 As System.Windows.Forms.Label
    Friend WithEvents NumSoukoKeta As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbTokuiKeta As HViceMinister.ComboboxEx
    Friend WithEvents lbl34 As System.Windows.Forms.Label
    Friend WithEvents NumTokuiKeta As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbShiireKeta As HViceMinister.ComboboxEx
    Friend WithEvents lbl33 As System.Windows.Forms.Label
    Friend WithEvents NumShiireKeta As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbSyohinKeta As HViceMinister.ComboboxEx
    Friend WithEvents lbl32 As System.Windows.Forms.Label
    Friend WithEvents NumSyohinKeta As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl30 As System.Windows.Forms.Label
    Friend WithEvents lbl31 As System.Windows.Forms.Label
    Friend WithEvents lbl29 As System.Windows.Forms.Label
    Friend WithEvents lbl28 As System.Windows.Forms.Label
    Friend WithEvents lbl27 As System.Windows.Forms.Label
    Friend WithEvents pageRegiHb1 As System.Windows.Forms.TabPage
    Friend WithEvents cmbUseTankZero As HViceMinister.ComboboxEx
    Friend WithEvents cmbUseTank As HViceMinister.ComboboxEx
    Friend WithEvents cmbRegiKana As HViceMinister.ComboboxEx
    Friend WithEvents cmbRegiSysDate As HViceMinister.ComboboxEx
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbSoukoCodeAdd As HViceMinister.ComboboxEx
    Friend WithEvents cmbSyoCodeRep As HViceMinister.ComboboxEx
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtRegiUriTokui As HViceMinister.TextBoxEx
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbGetMaster As HViceMinister.ComboboxEx
    Friend WithEvents cmbGetUriage As HViceMinister.ComboboxEx
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbMultiplier As HViceMinister.ComboboxEx
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbGetZaikoSouko As HViceMinister.ComboboxEx
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbRegexTokuiMst As HViceMinister.ComboboxEx
    Friend WithEvents cmbRegexSyoMst As HViceMinister.ComboboxEx
    Friend WithEvents btnRegiDb As System.Windows.Forms.Button
    Friend WithEvents txtRegiTextData As HViceMinister.TextBoxEx
    Friend WithEvents btnRegiTextData As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmbAppType As HViceMinister.ComboboxEx

    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbTransaction As HViceMinister.ComboboxEx
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents cmbHasuKbn As HViceMinister.ComboboxEx
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents pageRegiHb2 As System.Windows.Forms.TabPage
    Friend WithEvents cmbCredit As HViceMinister.ComboboxEx
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTokuiMst As HViceMinister.TextBoxEx
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtSyoMst As HViceMinister.TextBoxEx
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtSyoBunMst As HViceMinister.TextBoxEx
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTokuiBunMst As HViceMinister.TextBoxEx
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtTanto As HViceMinister.TextBoxEx
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtShiireMst As HViceMinister.TextBoxEx
    Friend WithEvents txtGenZaikoMst As HViceMinister.TextBoxEx
    Friend WithEvents txtTokuiTankMst As HViceMinister.TextBoxEx
    Friend WithEvents gboxMeisyo As System.Windows.Forms.GroupBox
    Friend WithEvents lbl18 As System.Windows.Forms.Label
    Friend WithEvents txtEMoneyNm As HViceMinister.TextBoxEx
    Friend WithEvents lbl17 As System.Windows.Forms.Label
    Friend WithEvents txtCouponNm As HViceMinister.TextBoxEx
    Friend WithEvents lbl16 As System.Windows.Forms.Label
    Friend WithEvents txtSyohinkenNm As HViceMinister.TextBoxEx
    Friend WithEvents lbl15 As System.Windows.Forms.Label
    Friend WithEvents txtCreditNm As HViceMinister.TextBoxEx
    Friend WithEvents cmbRegiActualDate As HViceMinister.ComboboxEx
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmbRegiReceiptNo As HViceMinister.ComboboxEx
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents pnlLimit5 As System.Windows.Forms.Panel
    Friend WithEvents pnlLimit4 As System.Windows.Forms.Panel
    Friend WithEvents pnlLimit6 As System.Windows.Forms.Panel
    Friend WithEvents pnlLimit1 As System.Windows.Forms.Panel
    Friend WithEvents pnlLimit3 As System.Windows.Forms.Panel
    Friend WithEvents pnlLimit2 As System.Windows.Forms.Panel
    Friend WithEvents GBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSndMstSouko As HViceMinister.TextBoxEx
    Friend WithEvents txtSndMstTanto As HViceMinister.TextBoxEx
    Friend WithEvents txtSndMstTokui As HViceMinister.TextBoxEx
    Friend WithEvents txtSndMstShiire As HViceMinister.TextBoxEx
    Friend WithEvents txtSndMstSyohin As HViceMinister.TextBoxEx
    Friend WithEvents lbl61 As System.Windows.Forms.Label
    Friend WithEvents lbl60 As System.Windows.Forms.Label
    Friend WithEvents lbl62 As System.Windows.Forms.Label
    Friend WithEvents lbl63 As System.Windows.Forms.Label
    Friend WithEvents lbl64 As System.Windows.Forms.Label
    Friend WithEvents GBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtHtRcvFurikae As HViceMinister.TextBoxEx
    Friend WithEvents txtHtRcvTana As HViceMinister.TextBoxEx
    Friend WithEvents txtHtRcvUri As HViceMinister.TextBoxEx
    Friend WithEvents txtHtRcvShiire As HViceMinister.TextBoxEx
    Friend WithEvents lbl53 As System.Windows.Forms.Label
    Friend WithEvents lbl52 As System.Windows.Forms.Label
    Friend WithEvents lbl51 As System.Windows.Forms.Label
    Friend WithEvents cmbNyukin As HViceMinister.ComboboxEx
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtRegiTextMaster As HViceMinister.TextBoxEx
    Friend WithEvents btnRegiTextMaster As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbSendSuryo As HViceMinister.ComboboxEx
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cmbTokuiCodeRep As HViceMinister.ComboboxEx
    Friend WithEvents cmbShiireCodeRep As HViceMinister.ComboboxEx
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents cmbRegiNo As HViceMinister.ComboboxEx
    Friend WithEvents numDecimalDigit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbBumonCodeAdd As HViceMinister.ComboboxEx
    Friend WithEvents txtRegiUriBumon As HViceMinister.TextBoxEx
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cmbBarCode As HViceMinister.ComboboxEx
    Friend WithEvents lblBarCode As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents cmbStartupSelectData As HViceMinister.ComboboxEx
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents cmbHbLogin As HViceMinister.ComboboxEx
    Friend WithEvents txtHbPassword As HViceMinister.TextBoxEx
    Friend WithEvents txtHbUserName As HViceMinister.TextBoxEx
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtHtRcvItaku As HViceMinister.TextBoxEx
    Friend WithEvents pageOther As System.Windows.Forms.TabPage
    Friend WithEvents txtItakuTitle As HViceMinister.TextBoxEx
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents cmbTanka0Mei As HViceMinister.ComboboxEx
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cmbHbSendTanka As HViceMinister.ComboboxEx
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents cmbHtAfterData As HViceMinister.ComboboxEx
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents cmbLabelMeisyo As HViceMinister.ComboboxEx
    Friend WithEvents cmbHtShiDenSyu As HViceMinister.ComboboxEx
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents cmbHtUriDenSyu As HViceMinister.ComboboxEx
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents cmbHtInputTanka As HViceMinister.ComboboxEx
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtItakuFooter1 As HViceMinister.TextBoxEx
    Friend WithEvents txtItakuHeader2 As HViceMinister.TextBoxEx
    Friend WithEvents txtItakuHeader1 As HViceMinister.TextBoxEx
    Friend WithEvents chkGetNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkListName5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkListName4 As System.Windows.Forms.CheckBox

End Class
