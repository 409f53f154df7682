Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeInputsAndForm()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        '
        'cmbRegiKana
        '
        Me.ToolTip.SetToolTip(Me.cmbRegiKana, "レジのフリガナを転送します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この項目で検索やレジカスタマディスプレイの表示を行います。")
        '
        'cmbAppType
        '
        Me.cmbAppType.BackColor = System.Drawing.Color.White
        Me.cmbAppType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAppType.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbAppType.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbAppType.FormattingEnabled = True
        Me.cmbAppType.Location = New System.Drawing.Point(145, 22)
        Me.cmbAppType.Name = "cmbAppType"
        Me.cmbAppType.Size = New System.Drawing.Size(121, 21)
        Me.cmbAppType.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.cmbAppType, "アプリケーションの動作タイプです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "特に指定がない場合は""通常""を選択して下さい。")
        '
        'cmbRegiActualDate
        '
        Me.cmbRegiActualDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegiActualDate.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegiActualDate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegiActualDate.FormattingEnabled = True
        Me.cmbRegiActualDate.Location = New System.Drawing.Point(145, 76)
        Me.cmbRegiActualDate.Name = "cmbRegiActualDate"
        Me.cmbRegiActualDate.Size = New System.Drawing.Size(121, 21)
        Me.cmbRegiActualDate.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.cmbRegiActualDate, "レジでの実売上時間を転送します。")
        '
        'cmbRegiNo
        '
        Me.cmbRegiNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegiNo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegiNo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegiNo.FormattingEnabled = True
        Me.cmbRegiNo.Location = New System.Drawing.Point(393, 181)
        Me.cmbRegiNo.Name = "cmbRegiNo"
        Me.cmbRegiNo.Size = New System.Drawing.Size(121, 21)
        Me.cmbRegiNo.TabIndex = 20
        Me.ToolTip.SetToolTip(Me.cmbRegiNo, "レジ番号を指定された項目に転送します。")
        '
        'cmbHbLogin
        '
        Me.cmbHbLogin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHbLogin.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHbLogin.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHbLogin.FormattingEnabled = True
        Me.cmbHbLogin.Location = New System.Drawing.Point(393, 262)
        Me.cmbHbLogin.Name = "cmbHbLogin"
        Me.cmbHbLogin.Size = New System.Drawing.Size(121, 21)
        Me.cmbHbLogin.TabIndex = 23
        '
        'cmbNyukin
        '
        Me.cmbNyukin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNyukin.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNyukin.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbNyukin.FormattingEnabled = True
        Me.cmbNyukin.Location = New System.Drawing.Point(393, 208)
        Me.cmbNyukin.Name = "cmbNyukin"
        Me.cmbNyukin.Size = New System.Drawing.Size(121, 21)
        Me.cmbNyukin.TabIndex = 21
        Me.ToolTip.SetToolTip(Me.cmbNyukin, "掛入金データを転送します。")
        '
        'cmbRegiReceiptNo
        '
        Me.cmbRegiReceiptNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegiReceiptNo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegiReceiptNo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegiReceiptNo.FormattingEnabled = True
        Me.cmbRegiReceiptNo.Location = New System.Drawing.Point(393, 155)
        Me.cmbRegiReceiptNo.Name = "cmbRegiReceiptNo"
        Me.cmbRegiReceiptNo.Size = New System.Drawing.Size(121, 21)
        Me.cmbRegiReceiptNo.TabIndex = 19
        Me.ToolTip.SetToolTip(Me.cmbRegiReceiptNo, "レジ伝票番号（レシートNo）を指定した項目に転送します。")
        '
        'cmbRegiSysDate
        '
        Me.cmbRegiSysDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegiSysDate.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegiSysDate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegiSysDate.FormattingEnabled = True
        Me.cmbRegiSysDate.Location = New System.Drawing.Point(145, 49)
        Me.cmbRegiSysDate.Name = "cmbRegiSysDate"
        Me.cmbRegiSysDate.Size = New System.Drawing.Size(121, 21)
        Me.cmbRegiSysDate.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.cmbRegiSysDate, "レジの開設時間（起動時間）を転送します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１日に複数回の精算を行う場合等は送るようにして下さい。")
        '
        'txtHbUserName
        '
        Me.txtHbUserName.BorderWidth = 0
        Me.txtHbUserName.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHbUserName.FocusedMessage = "ユーザー名"
        Me.txtHbUserName.FocusedMessageControl = Nothing
        Me.txtHbUserName.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtHbUserName.Guide = ""
        Me.txtHbUserName.Location = New System.Drawing.Point(393, 289)
        Me.txtHbUserName.Name = "txtHbUserName"
        Me.txtHbUserName.Size = New System.Drawing.Size(121, 20)
        Me.txtHbUserName.TabIndex = 24
        '
        'txtRegiUriBumon
        '
        Me.txtRegiUriBumon.AllowInput = TextBoxEx.InputType.NumericOnly
        Me.txtRegiUriBumon.BorderWidth = 0
        Me.txtRegiUriBumon.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRegiUriBumon.FocusedMessage = Nothing
        Me.txtRegiUriBumon.FocusedMessageControl = Nothing
        Me.txtRegiUriBumon.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtRegiUriBumon.Guide = ""
        Me.txtRegiUriBumon.Location = New System.Drawing.Point(145, 315)
        Me.txtRegiUriBumon.Name = "txtRegiUriBumon"
        Me.txtRegiUriBumon.Size = New System.Drawing.Size(121, 20)
        Me.txtRegiUriBumon.TabIndex = 11
        Me.txtRegiUriBumon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtRegiUriBumon, "部門データを付加する場合に、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "どの部門コードとして転送するかコード" & _
        "番号を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(売上・入金共通)")
        '
        'txtRegiUriTokui
        '
        Me.txtRegiUriTokui.AllowInput = TextBoxEx.InputType.NumericOnly
        Me.txtRegiUriTokui.BorderWidth = 0
        Me.txtRegiUriTokui.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRegiUriTokui.FocusedMessage = Nothing
        Me.txtRegiUriTokui.FocusedMessageControl = Nothing
        Me.txtRegiUriTokui.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRegiUriTokui.Guide = ""
        Me.txtRegiUriTokui.Location = New System.Drawing.Point(145, 368)
        Me.txtRegiUriTokui.Name = "txtRegiUriTokui"
        Me.txtRegiUriTokui.Size = New System.Drawing.Size(121, 20)
        Me.txtRegiUriTokui.TabIndex = 13
        Me.txtRegiUriTokui.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtRegiUriTokui, "レジの通常売上（得意先指定無し）のデータを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定された得意先コードとして転送します。" & _
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※コードで指定して下さい。")
        '
        'cmbCredit
        '
        Me.cmbCredit.BackColor = System.Drawing.Color.White
        Me.cmbCredit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCredit.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCredit.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbCredit.FormattingEnabled = True
        Me.cmbCredit.Location = New System.Drawing.Point(136, 22)
        Me.cmbCredit.Name = "cmbCredit"
        Me.cmbCredit.Size = New System.Drawing.Size(121, 21)
        Me.cmbCredit.TabIndex = 63
        Me.ToolTip.SetToolTip(Me.cmbCredit, "レジで各金種を使用した場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定された項目に指定された文字列を転送します。")
        '
        'txtTokuiMst
        '
        Me.txtTokuiMst.BorderWidth = 0
        Me.txtTokuiMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTokuiMst.FocusedMessage = Nothing
        Me.txtTokuiMst.FocusedMessageControl = Nothing
        Me.txtTokuiMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTokuiMst.Guide = ""
        Me.txtTokuiMst.Location = New System.Drawing.Point(101, 95)
        Me.txtTokuiMst.Name = "txtTokuiMst"
        Me.txtTokuiMst.Size = New System.Drawing.Size(110, 20)
        Me.txtTokuiMst.TabIndex = 2
        Me.txtTokuiMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSyoMst
        '
        Me.txtSyoMst.BorderWidth = 0
        Me.txtSyoMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSyoMst.FocusedMessage = Nothing
        Me.txtSyoMst.FocusedMessageControl = Nothing
        Me.txtSyoMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyoMst.Guide = ""
        Me.txtSyoMst.Location = New System.Drawing.Point(101, 17)
        Me.txtSyoMst.Name = "txtSyoMst"
        Me.txtSyoMst.Size = New System.Drawing.Size(110, 20)
        Me.txtSyoMst.TabIndex = 2
        Me.txtSyoMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSyoBunMst
        '
        Me.txtSyoBunMst.BorderWidth = 0
        Me.txtSyoBunMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSyoBunMst.FocusedMessage = Nothing
        Me.txtSyoBunMst.FocusedMessageControl = Nothing
        Me.txtSyoBunMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyoBunMst.Guide = ""
        Me.txtSyoBunMst.Location = New System.Drawing.Point(101, 43)
        Me.txtSyoBunMst.Name = "txtSyoBunMst"
        Me.txtSyoBunMst.Size = New System.Drawing.Size(110, 20)
        Me.txtSyoBunMst.TabIndex = 2
        Me.txtSyoBunMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTokuiBunMst
        '
        Me.txtTokuiBunMst.BorderWidth = 0
        Me.txtTokuiBunMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTokuiBunMst.FocusedMessage = Nothing
        Me.txtTokuiBunMst.FocusedMessageControl = Nothing
        Me.txtTokuiBunMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTokuiBunMst.Guide = ""
        Me.txtTokuiBunMst.Location = New System.Drawing.Point(101, 69)
        Me.txtTokuiBunMst.Name = "txtTokuiBunMst"
        Me.txtTokuiBunMst.Size = New System.Drawing.Size(110, 20)
        Me.txtTokuiBunMst.TabIndex = 2
        Me.txtTokuiBunMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTanto
        '
        Me.txtTanto.BorderWidth = 0
        Me.txtTanto.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTanto.FocusedMessage = Nothing
        Me.txtTanto.FocusedMessageControl = Nothing
        Me.txtTanto.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTanto.Guide = ""
        Me.txtTanto.Location = New System.Drawing.Point(101, 147)
        Me.txtTanto.Name = "txtTanto"
        Me.txtTanto.Size = New System.Drawing.Size(110, 20)
        Me.txtTanto.TabIndex = 2
        Me.txtTanto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtShiireMst
        '
        Me.txtShiireMst.BorderWidth = 0
        Me.txtShiireMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShiireMst.FocusedMessage = Nothing
        Me.txtShiireMst.FocusedMessageControl = Nothing
        Me.txtShiireMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShiireMst.Guide = ""
        Me.txtShiireMst.Location = New System.Drawing.Point(101, 121)
        Me.txtShiireMst.Name = "txtShiireMst"
        Me.txtShiireMst.Size = New System.Drawing.Size(110, 20)
        Me.txtShiireMst.TabIndex = 2
        Me.txtShiireMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGenZaikoMst
        '
        Me.txtGenZaikoMst.BorderWidth = 0
        Me.txtGenZaikoMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGenZaikoMst.FocusedMessage = Nothing
        Me.txtGenZaikoMst.FocusedMessageControl = Nothing
        Me.txtGenZaikoMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGenZaikoMst.Guide = ""
        Me.txtGenZaikoMst.Location = New System.Drawing.Point(101, 199)
        Me.txtGenZaikoMst.Name = "txtGenZaikoMst"
        Me.txtGenZaikoMst.Size = New System.Drawing.Size(110, 20)
        Me.txtGenZaikoMst.TabIndex = 2
        Me.txtGenZaikoMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTokuiTankMst
        '
        Me.txtTokuiTankMst.BorderWidth = 0
        Me.txtTokuiTankMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTokuiTankMst.FocusedMessage = Nothing
        Me.txtTokuiTankMst.FocusedMessageControl = Nothing
        Me.txtTokuiTankMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTokuiTankMst.Guide = ""
        Me.txtTokuiTankMst.Location = New System.Drawing.Point(101, 173)
        Me.txtTokuiTankMst.Name = "txtTokuiTankMst"
        Me.txtTokuiTankMst.Size = New System.Drawing.Size(110, 20)
        Me.txtTokuiTankMst.TabIndex = 2
        Me.txtTokuiTankMst.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEMoneyNm
        '
        Me.txtEMoneyNm.BorderWidth = 0
        Me.txtEMoneyNm.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEMoneyNm.FocusedMessage = Nothing
        Me.txtEMoneyNm.FocusedMessageControl = Nothing
        Me.txtEMoneyNm.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtEMoneyNm.Guide = ""
        Me.txtEMoneyNm.Location = New System.Drawing.Point(101, 91)
        Me.txtEMoneyNm.Name = "txtEMoneyNm"
        Me.txtEMoneyNm.Size = New System.Drawing.Size(110, 20)
        Me.txtEMoneyNm.TabIndex = 60
        '
        'txtCouponNm
        '
        Me.txtCouponNm.BorderWidth = 0
        Me.txtCouponNm.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCouponNm.FocusedMessage = Nothing
        Me.txtCouponNm.FocusedMessageControl = Nothing
        Me.txtCouponNm.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtCouponNm.Guide = ""
        Me.txtCouponNm.Location = New System.Drawing.Point(101, 66)
        Me.txtCouponNm.Name = "txtCouponNm"
        Me.txtCouponNm.Size = New System.Drawing.Size(110, 20)
        Me.txtCouponNm.TabIndex = 58
        '
        'txtSyohinkenNm
        '
        Me.txtSyohinkenNm.BorderWidth = 0
        Me.txtSyohinkenNm.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSyohinkenNm.FocusedMessage = Nothing
        Me.txtSyohinkenNm.FocusedMessageControl = Nothing
        Me.txtSyohinkenNm.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtSyohinkenNm.Guide = ""
        Me.txtSyohinkenNm.Location = New System.Drawing.Point(101, 41)
        Me.txtSyohinkenNm.Name = "txtSyohinkenNm"
        Me.txtSyohinkenNm.Size = New System.Drawing.Size(110, 20)
        Me.txtSyohinkenNm.TabIndex = 56
        '
        'txtCreditNm
        '
        Me.txtCreditNm.BorderWidth = 0
        Me.txtCreditNm.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCreditNm.FocusedMessage = Nothing
        Me.txtCreditNm.FocusedMessageControl = Nothing
        Me.txtCreditNm.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtCreditNm.Guide = ""
        Me.txtCreditNm.Location = New System.Drawing.Point(101, 16)
        Me.txtCreditNm.Name = "txtCreditNm"
        Me.txtCreditNm.Size = New System.Drawing.Size(110, 20)
        Me.txtCreditNm.TabIndex = 53
        '
        'cmbHbSendTanka
        '
        Me.cmbHbSendTanka.BackColor = System.Drawing.Color.White
        Me.cmbHbSendTanka.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHbSendTanka.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHbSendTanka.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHbSendTanka.FormattingEnabled = True
        Me.cmbHbSendTanka.Location = New System.Drawing.Point(133, 156)
        Me.cmbHbSendTanka.Name = "cmbHbSendTanka"
        Me.cmbHbSendTanka.Size = New System.Drawing.Size(98, 21)
        Me.cmbHbSendTanka.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.cmbHbSendTanka, "入力された単価情報を販売大臣の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "どの項目に送るか指定できます。")
        '
        'cmbTanka0Mei
        '
        Me.cmbTanka0Mei.BackColor = System.Drawing.Color.White
        Me.cmbTanka0Mei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTanka0Mei.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTanka0Mei.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTanka0Mei.FormattingEnabled = True
        Me.cmbTanka0Mei.Location = New System.Drawing.Point(133, 129)
        Me.cmbTanka0Mei.Name = "cmbTanka0Mei"
        Me.cmbTanka0Mei.Size = New System.Drawing.Size(98, 21)
        Me.cmbTanka0Mei.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.cmbTanka0Mei, "商品単価が0でも販売大臣へのデータ転送時は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "商品登録の単価を更新するかどうかを選" & _
        "択できます。")
        '
        'txtItakuFooter1
        '
        Me.txtItakuFooter1.BackColor = System.Drawing.Color.White
        Me.txtItakuFooter1.BorderWidth = 0
        Me.txtItakuFooter1.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtItakuFooter1.FocusedMessage = Nothing
        Me.txtItakuFooter1.FocusedMessageControl = Nothing
        Me.txtItakuFooter1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtItakuFooter1.Guide = ""
        Me.txtItakuFooter1.Location = New System.Drawing.Point(133, 103)
        Me.txtItakuFooter1.Name = "txtItakuFooter1"
        Me.txtItakuFooter1.Size = New System.Drawing.Size(361, 20)
        Me.txtItakuFooter1.TabIndex = 3
        '
        'txtItakuHeader2
        '
        Me.txtItakuHeader2.BackColor = System.Drawing.Color.White
        Me.txtItakuHeader2.BorderWidth = 0
        Me.txtItakuHeader2.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtItakuHeader2.FocusedMessage = Nothing
        Me.txtItakuHeader2.FocusedMessageControl = Nothing
        Me.txtItakuHeader2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtItakuHeader2.Guide = ""
        Me.txtItakuHeader2.Location = New System.Drawing.Point(133, 77)
        Me.txtItakuHeader2.Name = "txtItakuHeader2"
        Me.txtItakuHeader2.Size = New System.Drawing.Size(361, 20)
        Me.txtItakuHeader2.TabIndex = 2
        '
        'txtItakuHeader1
        '
        Me.txtItakuHeader1.BackColor = System.Drawing.Color.White
        Me.txtItakuHeader1.BorderWidth = 0
        Me.txtItakuHeader1.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtItakuHeader1.FocusedMessage = Nothing
        Me.txtItakuHeader1.FocusedMessageControl = Nothing
        Me.txtItakuHeader1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtItakuHeader1.Guide = ""
        Me.txtItakuHeader1.Location = New System.Drawing.Point(133, 51)
        Me.txtItakuHeader1.Name = "txtItakuHeader1"
        Me.txtItakuHeader1.Size = New System.Drawing.Size(361, 20)
        Me.txtItakuHeader1.TabIndex = 1
        '
        'txtItakuTitle
        '
        Me.txtItakuTitle.BackColor = System.Drawing.Color.White
        Me.txtItakuTitle.BorderWidth = 0
        Me.txtItakuTitle.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtItakuTitle.FocusedMessage = Nothing
        Me.txtItakuTitle.FocusedMessageControl = Nothing
        Me.txtItakuTitle.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtItakuTitle.Guide = ""
        Me.txtItakuTitle.Location = New System.Drawing.Point(133, 25)
        Me.txtItakuTitle.Name = "txtItakuTitle"
        Me.txtItakuTitle.Size = New System.Drawing.Size(154, 20)
        Me.txtItakuTitle.TabIndex = 0
        Me.ToolTip.SetToolTip(Me.txtItakuTitle, "委託納品書のタイトルを指定できます。")
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 492)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.TreeViewMenu)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "環境設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numBackUpDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numDecimalDigit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.pagePrint.ResumeLayout(False)
        Me.pagePrint.PerformLayout()
        Me.pageDir.ResumeLayout(False)
        Me.pageDir.PerformLayout()
        Me.pageBackUp.ResumeLayout(False)
        Me.pageBackUp.PerformLayout()
        Me.pageHandy.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GBox5.ResumeLayout(False)
        Me.GBox5.PerformLayout()
        Me.GBox6.ResumeLayout(False)
        Me.GBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.pageGetMaster.ResumeLayout(False)
        Me.pageGetMaster.PerformLayout()
        Me.GBox10.ResumeLayout(False)
        Me.GBox10.PerformLayout()
        CType(Me.NumTantoKeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumSoukoKeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumTokuiKeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumShiireKeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumSyohinKeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageMasterList.ResumeLayout(False)
        Me.pageAcquisitionLimit.ResumeLayout(False)
        Me.pageAcquisitionLimit.PerformLayout()
        Me.pnlTokuiLimited.ResumeLayout(False)
        Me.pnlTokuiLimited.PerformLayout()
        Me.pnlLimit5.ResumeLayout(False)
        Me.pnlLimit5.PerformLayout()
        Me.pnlLimit4.ResumeLayout(False)
        Me.pnlLimit4.PerformLayout()
        Me.pnlLimit6.ResumeLayout(False)
        Me.pnlLimit6.PerformLayout()
        Me.pnlSyoLimited.ResumeLayout(False)
        Me.pnlSyoLimited.PerformLayout()
        Me.pnlLimit1.ResumeLayout(False)
        Me.pnlLimit1.PerformLayout()
        Me.pnlLimit3.ResumeLayout(False)
        Me.pnlLimit3.PerformLayout()
        Me.pnlLimit2.ResumeLayout(False)
        Me.pnlLimit2.PerformLayout()
        Me.pageRegiHb1.ResumeLayout(False)
        Me.pageRegiHb1.PerformLayout()
        Me.pageRegiHb2.ResumeLayout(False)
        Me.pageRegiHb2.PerformLayout()
        Me.gboxMeisyo.ResumeLayout(False)
        Me.gboxMeisyo.PerformLayout()
        Me.pageOther.ResumeLayout(False)
        Me.gBoxObterex.ResumeLayout(False)
        Me.gBoxObterex.PerformLayout()
        Me.pageHosyu.ResumeLayout(False)
        Me.pageHosyu.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
