Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeHosyuButtonsAndInputs()
        '
        'rbtnConfig1
        '
        Me.rbtnConfig1.TabStop = True
        Me.rbtnConfig1.Text = "アプリケーション"
        Me.rbtnConfig1.UseVisualStyleBackColor = True
        '
        'btnDelConfig
        '
        Me.btnDelConfig.Enabled = False
        Me.btnDelConfig.Location = New System.Drawing.Point(174, 356)
        Me.btnDelConfig.Name = "btnDelConfig"
        Me.btnDelConfig.Size = New System.Drawing.Size(75, 23)
        Me.btnDelConfig.TabIndex = 1
        Me.btnDelConfig.Text = "開　始"
        Me.btnDelConfig.UseVisualStyleBackColor = True
        '
        'btnConfigBackup
        '
        Me.btnConfigBackup.Enabled = False
        Me.btnConfigBackup.Location = New System.Drawing.Point(174, 192)
        Me.btnConfigBackup.Name = "btnConfigBackup"
        Me.btnConfigBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnConfigBackup.TabIndex = 1
        Me.btnConfigBackup.Text = "開　始"
        Me.btnConfigBackup.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(28, 197)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(113, 12)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "設定ファイルバックアップ"
        '
        'btnDbBackup
        '
        Me.btnDbBackup.Enabled = False
        Me.btnDbBackup.Location = New System.Drawing.Point(174, 163)
        Me.btnDbBackup.Name = "btnDbBackup"
        Me.btnDbBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnDbBackup.TabIndex = 1
        Me.btnDbBackup.Text = "開　始"
        Me.btnDbBackup.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(28, 168)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(112, 12)
        Me.Label76.TabIndex = 0
        Me.Label76.Text = "データベースバックアップ"
        '
        'btnDbOptimize
        '
        Me.btnDbOptimize.Location = New System.Drawing.Point(174, 134)
        Me.btnDbOptimize.Name = "btnDbOptimize"
        Me.btnDbOptimize.Size = New System.Drawing.Size(75, 23)
        Me.btnDbOptimize.TabIndex = 1
        Me.btnDbOptimize.Text = "開　始"
        Me.btnDbOptimize.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(28, 139)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(98, 12)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "データベース最適化"
        '
        'btnDbEdit
        '
        Me.btnDbEdit.Location = New System.Drawing.Point(174, 105)
        Me.btnDbEdit.Name = "btnDbEdit"
        Me.btnDbEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnDbEdit.TabIndex = 1
        Me.btnDbEdit.Text = "開　始"
        Me.btnDbEdit.UseVisualStyleBackColor = True
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(28, 110)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(86, 12)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "データベース更新"
        '
        'btnDelData
        '
        Me.btnDelData.Location = New System.Drawing.Point(174, 76)
        Me.btnDelData.Name = "btnDelData"
        Me.btnDelData.Size = New System.Drawing.Size(75, 23)
        Me.btnDelData.TabIndex = 1
        Me.btnDelData.Text = "開　始"
        Me.btnDelData.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(28, 81)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(69, 12)
        Me.Label72.TabIndex = 0
        Me.Label72.Text = "データ初期化"
        '
        'btnLinkedTable
        '
        Me.btnLinkedTable.Location = New System.Drawing.Point(174, 47)
        Me.btnLinkedTable.Name = "btnLinkedTable"
        Me.btnLinkedTable.Size = New System.Drawing.Size(75, 23)
        Me.btnLinkedTable.TabIndex = 1
        Me.btnLinkedTable.Text = "開　始"
        Me.btnLinkedTable.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(28, 52)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(103, 12)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "リンクテーブル再作成"
        '
        'btnHbOddsKill
        '
        Me.btnHbOddsKill.Location = New System.Drawing.Point(174, 18)
        Me.btnHbOddsKill.Name = "btnHbOddsKill"
        Me.btnHbOddsKill.Size = New System.Drawing.Size(75, 23)
        Me.btnHbOddsKill.TabIndex = 1
        Me.btnHbOddsKill.Text = "開　始"
        Me.btnHbOddsKill.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(28, 23)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(113, 12)
        Me.Label70.TabIndex = 0
        Me.Label70.Text = "HBODDSプロセス終了"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Black
        Me.lblTitle.BackColor2 = System.Drawing.Color.Silver
        Me.lblTitle.EdgeColor = System.Drawing.Color.Black
        Me.lblTitle.EdgeLineWidth = 3
        Me.lblTitle.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 456)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(457, 26)
        Me.lblTitle.TabIndex = 142
        Me.lblTitle.Text = "　設　定"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLabel
        '
        Me.cmbLabel.BackColor = System.Drawing.Color.White
        Me.cmbLabel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLabel.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbLabel.FormattingEnabled = True
        Me.cmbLabel.Location = New System.Drawing.Point(92, 31)
        Me.cmbLabel.Name = "cmbLabel"
        Me.cmbLabel.Size = New System.Drawing.Size(213, 20)
        Me.cmbLabel.TabIndex = 8
        '
        'cmbSearch
        '
        Me.cmbSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearch.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSearch.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.Location = New System.Drawing.Point(92, 199)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(87, 20)
        Me.cmbSearch.TabIndex = 10
        Me.ToolTip.SetToolTip(Me.cmbSearch, "どの項目で検索するか指定します。")
        '
        'cmbLabelMeisyo
        '
        Me.cmbLabelMeisyo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLabelMeisyo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbLabelMeisyo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbLabelMeisyo.FormattingEnabled = True
        Me.cmbLabelMeisyo.Location = New System.Drawing.Point(92, 173)
        Me.cmbLabelMeisyo.Name = "cmbLabelMeisyo"
        Me.cmbLabelMeisyo.Size = New System.Drawing.Size(87, 20)
        Me.cmbLabelMeisyo.TabIndex = 10
        '
        'cmbBarCode
        '
        Me.cmbBarCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBarCode.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbBarCode.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBarCode.FormattingEnabled = True
        Me.cmbBarCode.Location = New System.Drawing.Point(92, 147)
        Me.cmbBarCode.Name = "cmbBarCode"
        Me.cmbBarCode.Size = New System.Drawing.Size(87, 20)
        Me.cmbBarCode.TabIndex = 10
        '
        'cmbReport
        '
        Me.cmbReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReport.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbReport.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbReport.FormattingEnabled = True
        Me.cmbReport.Location = New System.Drawing.Point(92, 74)
        Me.cmbReport.Name = "cmbReport"
        Me.cmbReport.Size = New System.Drawing.Size(213, 20)
        Me.cmbReport.TabIndex = 10
        '
        'txtRegiTextMaster
        '
        Me.txtRegiTextMaster.BorderWidth = 0
        Me.txtRegiTextMaster.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRegiTextMaster.FocusedMessage = Nothing
        Me.txtRegiTextMaster.FocusedMessageControl = Nothing
        Me.txtRegiTextMaster.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRegiTextMaster.Guide = ""
        Me.txtRegiTextMaster.Location = New System.Drawing.Point(96, 222)
        Me.txtRegiTextMaster.Name = "txtRegiTextMaster"
        Me.txtRegiTextMaster.Size = New System.Drawing.Size(356, 22)
        Me.txtRegiTextMaster.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtRegiTextMaster, "レジのテキストマスタフォルダを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtRegiTextData
        '
        Me.txtRegiTextData.BorderWidth = 0
        Me.txtRegiTextData.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRegiTextData.FocusedMessage = Nothing
        Me.txtRegiTextData.FocusedMessageControl = Nothing
        Me.txtRegiTextData.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRegiTextData.Guide = ""
        Me.txtRegiTextData.Location = New System.Drawing.Point(96, 194)
        Me.txtRegiTextData.Name = "txtRegiTextData"
        Me.txtRegiTextData.Size = New System.Drawing.Size(356, 22)
        Me.txtRegiTextData.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtRegiTextData, "レジのデータ出力フォルダを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtRegiDb
        '
        Me.txtRegiDb.BorderWidth = 0
        Me.txtRegiDb.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRegiDb.FocusedMessage = Nothing
        Me.txtRegiDb.FocusedMessageControl = Nothing
        Me.txtRegiDb.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRegiDb.Guide = ""
        Me.txtRegiDb.Location = New System.Drawing.Point(96, 166)
        Me.txtRegiDb.Name = "txtRegiDb"
        Me.txtRegiDb.Size = New System.Drawing.Size(356, 22)
        Me.txtRegiDb.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtRegiDb, "レジのデータベースフォルダを指定します。")
        '
        'txtHtBackup
        '
        Me.txtHtBackup.BorderWidth = 0
        Me.txtHtBackup.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtBackup.FocusedMessage = Nothing
        Me.txtHtBackup.FocusedMessageControl = Nothing
        Me.txtHtBackup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtBackup.Guide = ""
        Me.txtHtBackup.Location = New System.Drawing.Point(96, 136)
        Me.txtHtBackup.Name = "txtHtBackup"
        Me.txtHtBackup.Size = New System.Drawing.Size(356, 22)
        Me.txtHtBackup.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtHtBackup, "ハンディデータのバックアップフォルダを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtHtSend
        '
        Me.txtHtSend.BorderWidth = 0
        Me.txtHtSend.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtSend.FocusedMessage = Nothing
        Me.txtHtSend.FocusedMessageControl = Nothing
        Me.txtHtSend.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtSend.Guide = ""
        Me.txtHtSend.Location = New System.Drawing.Point(96, 106)
        Me.txtHtSend.Name = "txtHtSend"
        Me.txtHtSend.Size = New System.Drawing.Size(356, 22)
        Me.txtHtSend.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtHtSend, "ハンディデータの送信フォルダを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtHtRecv
        '
        Me.txtHtRecv.BorderWidth = 0
        Me.txtHtRecv.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtRecv.FocusedMessage = Nothing
        Me.txtHtRecv.FocusedMessageControl = Nothing
        Me.txtHtRecv.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtRecv.Guide = ""
        Me.txtHtRecv.Location = New System.Drawing.Point(96, 76)
        Me.txtHtRecv.Name = "txtHtRecv"
        Me.txtHtRecv.Size = New System.Drawing.Size(356, 22)
        Me.txtHtRecv.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtHtRecv, "ハンディデータの受信フォルダを指定します。")
        '
        'txtDbBkFolder
        '
        Me.txtDbBkFolder.BorderWidth = 0
        Me.txtDbBkFolder.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDbBkFolder.FocusedMessage = Nothing
        Me.txtDbBkFolder.FocusedMessageControl = Nothing
        Me.txtDbBkFolder.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDbBkFolder.Guide = ""
        Me.txtDbBkFolder.Location = New System.Drawing.Point(96, 46)
        Me.txtDbBkFolder.Name = "txtDbBkFolder"
        Me.txtDbBkFolder.Size = New System.Drawing.Size(356, 22)
        Me.txtDbBkFolder.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtDbBkFolder, "データベースのバックアップフォルダを指定します。")
        '
        'txtDbFolder
        '
        Me.txtDbFolder.BorderWidth = 0
        Me.txtDbFolder.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDbFolder.FocusedMessage = Nothing
        Me.txtDbFolder.FocusedMessageControl = Nothing
        Me.txtDbFolder.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDbFolder.Guide = ""
        Me.txtDbFolder.Location = New System.Drawing.Point(96, 16)
        Me.txtDbFolder.Name = "txtDbFolder"
        Me.txtDbFolder.Size = New System.Drawing.Size(356, 22)
        Me.txtDbFolder.TabIndex = 32
        Me.ToolTip.SetToolTip(Me.txtDbFolder, "データベースを指定します。")
        '
        'cmbHtInputTanka
        '
        Me.cmbHtInputTanka.BackColor = System.Drawing.Color.White
        Me.cmbHtInputTanka.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHtInputTanka.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHtInputTanka.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHtInputTanka.FormattingEnabled = True
        Me.cmbHtInputTanka.Location = New System.Drawing.Point(338, 15)
        Me.cmbHtInputTanka.Name = "cmbHtInputTanka"
        Me.cmbHtInputTanka.Size = New System.Drawing.Size(121, 21)
        Me.cmbHtInputTanka.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.cmbHtInputTanka, """置き換え""を選択した場合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "入力単価が0の時に販売大臣の標準単価を使用します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "標準単価が0の場合は最新実績単価を使用します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'cmbHtShiDenSyu
        '
        Me.cmbHtShiDenSyu.BackColor = System.Drawing.Color.White
        Me.cmbHtShiDenSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHtShiDenSyu.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHtShiDenSyu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHtShiDenSyu.FormattingEnabled = True
        Me.cmbHtShiDenSyu.Location = New System.Drawing.Point(101, 69)
        Me.cmbHtShiDenSyu.Name = "cmbHtShiDenSyu"
        Me.cmbHtShiDenSyu.Size = New System.Drawing.Size(121, 21)
        Me.cmbHtShiDenSyu.TabIndex = 1
        '
        'cmbHtUriDenSyu
        '
        Me.cmbHtUriDenSyu.BackColor = System.Drawing.Color.White
        Me.cmbHtUriDenSyu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHtUriDenSyu.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHtUriDenSyu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHtUriDenSyu.FormattingEnabled = True
        Me.cmbHtUriDenSyu.Location = New System.Drawing.Point(101, 42)
        Me.cmbHtUriDenSyu.Name = "cmbHtUriDenSyu"
        Me.cmbHtUriDenSyu.Size = New System.Drawing.Size(121, 21)
        Me.cmbHtUriDenSyu.TabIndex = 1
        '
        'cmbHtAfterData
        '
        Me.cmbHtAfterData.BackColor = System.Drawing.Color.White
        Me.cmbHtAfterData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHtAfterData.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHtAfterData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHtAfterData.FormattingEnabled = True
        Me.cmbHtAfterData.Location = New System.Drawing.Point(101, 15)
        Me.cmbHtAfterData.Name = "cmbHtAfterData"
        Me.cmbHtAfterData.Size = New System.Drawing.Size(121, 21)
        Me.cmbHtAfterData.TabIndex = 1
        '
        'txtHtRcvItaku
        '
        Me.txtHtRcvItaku.BorderWidth = 0
        Me.txtHtRcvItaku.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtRcvItaku.FocusedMessage = Nothing
        Me.txtHtRcvItaku.FocusedMessageControl = Nothing
        Me.txtHtRcvItaku.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtRcvItaku.Guide = ""
        Me.txtHtRcvItaku.Location = New System.Drawing.Point(75, 144)
        Me.txtHtRcvItaku.Name = "txtHtRcvItaku"
        Me.txtHtRcvItaku.Size = New System.Drawing.Size(147, 22)
        Me.txtHtRcvItaku.TabIndex = 20
        '
        'txtHtRcvFurikae
        '
        Me.txtHtRcvFurikae.BorderWidth = 0
        Me.txtHtRcvFurikae.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtRcvFurikae.FocusedMessage = Nothing
        Me.txtHtRcvFurikae.FocusedMessageControl = Nothing
        Me.txtHtRcvFurikae.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtRcvFurikae.Guide = ""
        Me.txtHtRcvFurikae.Location = New System.Drawing.Point(75, 116)
        Me.txtHtRcvFurikae.Name = "txtHtRcvFurikae"
        Me.txtHtRcvFurikae.Size = New System.Drawing.Size(147, 22)
        Me.txtHtRcvFurikae.TabIndex = 20
        '
        'txtHtRcvTana
        '
        Me.txtHtRcvTana.BorderWidth = 0
        Me.txtHtRcvTana.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtRcvTana.FocusedMessage = Nothing
        Me.txtHtRcvTana.FocusedMessageControl = Nothing
        Me.txtHtRcvTana.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtRcvTana.Guide = ""
        Me.txtHtRcvTana.Location = New System.Drawing.Point(75, 86)
        Me.txtHtRcvTana.Name = "txtHtRcvTana"
        Me.txtHtRcvTana.Size = New System.Drawing.Size(147, 22)
        Me.txtHtRcvTana.TabIndex = 17
        '
        'txtHtRcvUri
        '
        Me.txtHtRcvUri.BorderWidth = 0
        Me.txtHtRcvUri.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtRcvUri.FocusedMessage = Nothing
        Me.txtHtRcvUri.FocusedMessageControl = Nothing
        Me.txtHtRcvUri.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtRcvUri.Guide = ""
        Me.txtHtRcvUri.Location = New System.Drawing.Point(75, 27)
        Me.txtHtRcvUri.Name = "txtHtRcvUri"
        Me.txtHtRcvUri.Size = New System.Drawing.Size(147, 22)
        Me.txtHtRcvUri.TabIndex = 16
        '
        'txtHtRcvShiire
        '
        Me.txtHtRcvShiire.BorderWidth = 0
        Me.txtHtRcvShiire.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHtRcvShiire.FocusedMessage = Nothing
        Me.txtHtRcvShiire.FocusedMessageControl = Nothing
        Me.txtHtRcvShiire.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHtRcvShiire.Guide = ""
        Me.txtHtRcvShiire.Location = New System.Drawing.Point(75, 56)
        Me.txtHtRcvShiire.Name = "txtHtRcvShiire"
        Me.txtHtRcvShiire.Size = New System.Drawing.Size(147, 22)
        Me.txtHtRcvShiire.TabIndex = 15
        '
        'txtSndMstSouko
        '
        Me.txtSndMstSouko.BorderWidth = 0
        Me.txtSndMstSouko.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSndMstSouko.FocusedMessage = Nothing
        Me.txtSndMstSouko.FocusedMessageControl = Nothing
        Me.txtSndMstSouko.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSndMstSouko.Guide = ""
        Me.txtSndMstSouko.Location = New System.Drawing.Point(90, 116)
        Me.txtSndMstSouko.Name = "txtSndMstSouko"
        Me.txtSndMstSouko.Size = New System.Drawing.Size(132, 22)
        Me.txtSndMstSouko.TabIndex = 19
        '
        'txtSndMstTanto
        '
        Me.txtSndMstTanto.BorderWidth = 0
        Me.txtSndMstTanto.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSndMstTanto.FocusedMessage = Nothing
        Me.txtSndMstTanto.FocusedMessageControl = Nothing
        Me.txtSndMstTanto.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSndMstTanto.Guide = ""
        Me.txtSndMstTanto.Location = New System.Drawing.Point(90, 146)
        Me.txtSndMstTanto.Name = "txtSndMstTanto"
        Me.txtSndMstTanto.Size = New System.Drawing.Size(132, 22)
        Me.txtSndMstTanto.TabIndex = 18
        '
        'txtSndMstTokui
        '
        Me.txtSndMstTokui.BorderWidth = 0
        Me.txtSndMstTokui.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSndMstTokui.FocusedMessage = Nothing
        Me.txtSndMstTokui.FocusedMessageControl = Nothing
        Me.txtSndMstTokui.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSndMstTokui.Guide = ""
        Me.txtSndMstTokui.Location = New System.Drawing.Point(90, 86)
        Me.txtSndMstTokui.Name = "txtSndMstTokui"
        Me.txtSndMstTokui.Size = New System.Drawing.Size(132, 22)
        Me.txtSndMstTokui.TabIndex = 17
        '
        'txtSndMstShiire
        '
        Me.txtSndMstShiire.BorderWidth = 0
        Me.txtSndMstShiire.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSndMstShiire.FocusedMessage = Nothing
        Me.txtSndMstShiire.FocusedMessageControl = Nothing
        Me.txtSndMstShiire.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSndMstShiire.Guide = ""
        Me.txtSndMstShiire.Location = New System.Drawing.Point(90, 56)
        Me.txtSndMstShiire.Name = "txtSndMstShiire"
        Me.txtSndMstShiire.Size = New System.Drawing.Size(132, 22)
        Me.txtSndMstShiire.TabIndex = 16
        '
        'txtSndMstSyohin
        '
        Me.txtSndMstSyohin.BorderWidth = 0
        Me.txtSndMstSyohin.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSndMstSyohin.FocusedMessage = Nothing
        Me.txtSndMstSyohin.FocusedMessageControl = Nothing
        Me.txtSndMstSyohin.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSndMstSyohin.Guide = ""
        Me.txtSndMstSyohin.Location = New System.Drawing.Point(90, 27)
        Me.txtSndMstSyohin.Name = "txtSndMstSyohin"
        Me.txtSndMstSyohin.Size = New System.Drawing.Size(132, 22)
        Me.txtSndMstSyohin.TabIndex = 15
        '
        'txtDenNo
        '
        Me.txtDenNo.AllowInput = HViceMinister.TextBoxEx.InputType.NumericOnly
        Me.txtDenNo.BorderWidth = 0
        Me.txtDenNo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDenNo.FocusedMessage = Nothing
        Me.txtDenNo.FocusedMessageControl = Nothing
        Me.txtDenNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDenNo.Guide = ""
        Me.txtDenNo.Location = New System.Drawing.Point(85, 30)
        Me.txtDenNo.MaxLength = 5
        Me.txtDenNo.Name = "txtDenNo"
        Me.txtDenNo.Size = New System.Drawing.Size(49, 23)
        Me.txtDenNo.TabIndex = 0
        Me.txtDenNo.Text = "12345"
        '
        'txtPorNo
        '
        Me.txtPorNo.AllowInput = HViceMinister.TextBoxEx.InputType.NumericOnly
        Me.txtPorNo.BorderWidth = 0
        Me.txtPorNo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPorNo.FocusedMessage = Nothing
        Me.txtPorNo.FocusedMessageControl = Nothing
        Me.txtPorNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPorNo.Guide = ""
        Me.txtPorNo.Location = New System.Drawing.Point(85, 29)
        Me.txtPorNo.MaxLength = 2
        Me.txtPorNo.Name = "txtPorNo"
        Me.txtPorNo.Size = New System.Drawing.Size(49, 23)
        Me.txtPorNo.TabIndex = 2
        '
        'cmbTantoKeta
        '
        Me.cmbTantoKeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTantoKeta.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTantoKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTantoKeta.FormattingEnabled = True
        Me.cmbTantoKeta.Location = New System.Drawing.Point(397, 45)
        Me.cmbTantoKeta.Name = "cmbTantoKeta"
        Me.cmbTantoKeta.Size = New System.Drawing.Size(68, 21)
        Me.cmbTantoKeta.TabIndex = 36
        '
        'cmbSoukoKeta
        '
        Me.cmbSoukoKeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSoukoKeta.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSoukoKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSoukoKeta.FormattingEnabled = True
        Me.cmbSoukoKeta.Location = New System.Drawing.Point(397, 17)
        Me.cmbSoukoKeta.Name = "cmbSoukoKeta"
        Me.cmbSoukoKeta.Size = New System.Drawing.Size(68, 21)
        Me.cmbSoukoKeta.TabIndex = 33
        '
        'cmbTokuiKeta
        '
        Me.cmbTokuiKeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTokuiKeta.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTokuiKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTokuiKeta.FormattingEnabled = True
        Me.cmbTokuiKeta.Location = New System.Drawing.Point(164, 73)
        Me.cmbTokuiKeta.Name = "cmbTokuiKeta"
        Me.cmbTokuiKeta.Size = New System.Drawing.Size(68, 21)
        Me.cmbTokuiKeta.TabIndex = 30
        '
        'cmbShiireKeta
        '
        Me.cmbShiireKeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShiireKeta.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShiireKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbShiireKeta.FormattingEnabled = True
        Me.cmbShiireKeta.Location = New System.Drawing.Point(164, 45)
        Me.cmbShiireKeta.Name = "cmbShiireKeta"
        Me.cmbShiireKeta.Size = New System.Drawing.Size(68, 21)
        Me.cmbShiireKeta.TabIndex = 27
        '
        'cmbSyohinKeta
        '
        Me.cmbSyohinKeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSyohinKeta.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSyohinKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSyohinKeta.FormattingEnabled = True
        Me.cmbSyohinKeta.Location = New System.Drawing.Point(164, 17)
        Me.cmbSyohinKeta.Name = "cmbSyohinKeta"
        Me.cmbSyohinKeta.Size = New System.Drawing.Size(68, 21)
        Me.cmbSyohinKeta.TabIndex = 24
        '
        'txtLimitedTokuiCode
        '
        Me.txtLimitedTokuiCode.BorderWidth = 0
        Me.txtLimitedTokuiCode.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLimitedTokuiCode.FocusedMessage = Nothing
        Me.txtLimitedTokuiCode.FocusedMessageControl = Nothing
        Me.txtLimitedTokuiCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLimitedTokuiCode.Guide = ""
        Me.txtLimitedTokuiCode.Location = New System.Drawing.Point(2, 3)
        Me.txtLimitedTokuiCode.Name = "txtLimitedTokuiCode"
        Me.txtLimitedTokuiCode.Size = New System.Drawing.Size(440, 23)
        Me.txtLimitedTokuiCode.TabIndex = 145
        '
        'txtChkTokui
        '
        Me.txtChkTokui.BorderWidth = 0
        Me.txtChkTokui.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtChkTokui.FocusedMessage = Nothing
        Me.txtChkTokui.FocusedMessageControl = Nothing
        Me.txtChkTokui.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtChkTokui.Guide = ""
        Me.txtChkTokui.Location = New System.Drawing.Point(143, 3)
        Me.txtChkTokui.Name = "txtChkTokui"
        Me.txtChkTokui.Size = New System.Drawing.Size(133, 23)
        Me.txtChkTokui.TabIndex = 148
        '
        'cmbGetTokuiMst1
        '
        Me.cmbGetTokuiMst1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetTokuiMst1.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetTokuiMst1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetTokuiMst1.FormattingEnabled = True
        Me.cmbGetTokuiMst1.IntegralHeight = False
        Me.cmbGetTokuiMst1.Location = New System.Drawing.Point(278, 3)
        Me.cmbGetTokuiMst1.Name = "cmbGetTokuiMst1"
        Me.cmbGetTokuiMst1.Size = New System.Drawing.Size(63, 23)
        Me.cmbGetTokuiMst1.TabIndex = 147
        '
        'cmbTokuiKoumoku
        '
        Me.cmbTokuiKoumoku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTokuiKoumoku.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTokuiKoumoku.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTokuiKoumoku.FormattingEnabled = True
        Me.cmbTokuiKoumoku.IntegralHeight = False
        Me.cmbTokuiKoumoku.Location = New System.Drawing.Point(2, 3)
        Me.cmbTokuiKoumoku.Name = "cmbTokuiKoumoku"
        Me.cmbTokuiKoumoku.Size = New System.Drawing.Size(139, 23)
        Me.cmbTokuiKoumoku.TabIndex = 152
        '
        'cmbGetTokuiMst2
        '
        Me.cmbGetTokuiMst2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetTokuiMst2.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetTokuiMst2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetTokuiMst2.FormattingEnabled = True
        Me.cmbGetTokuiMst2.Location = New System.Drawing.Point(343, 3)
        Me.cmbGetTokuiMst2.Name = "cmbGetTokuiMst2"
        Me.cmbGetTokuiMst2.Size = New System.Drawing.Size(99, 23)
        Me.cmbGetTokuiMst2.TabIndex = 150
        '
        'txtLimitedTokuiRegex
        '
        Me.txtLimitedTokuiRegex.BorderWidth = 0
        Me.txtLimitedTokuiRegex.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLimitedTokuiRegex.FocusedMessage = Nothing
        Me.txtLimitedTokuiRegex.FocusedMessageControl = Nothing
        Me.txtLimitedTokuiRegex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLimitedTokuiRegex.Guide = ""
        Me.txtLimitedTokuiRegex.Location = New System.Drawing.Point(143, 3)
        Me.txtLimitedTokuiRegex.Name = "txtLimitedTokuiRegex"
        Me.txtLimitedTokuiRegex.Size = New System.Drawing.Size(198, 23)
        Me.txtLimitedTokuiRegex.TabIndex = 145
        '
        'cmbRegexTokui
        '
        Me.cmbRegexTokui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegexTokui.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegexTokui.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegexTokui.FormattingEnabled = True
        Me.cmbRegexTokui.IntegralHeight = False
        Me.cmbRegexTokui.Location = New System.Drawing.Point(2, 3)
        Me.cmbRegexTokui.Name = "cmbRegexTokui"
        Me.cmbRegexTokui.Size = New System.Drawing.Size(139, 23)
        Me.cmbRegexTokui.TabIndex = 152
        '
        'cmbRegexTokuiMst
        '
        Me.cmbRegexTokuiMst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegexTokuiMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegexTokuiMst.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegexTokuiMst.FormattingEnabled = True
        Me.cmbRegexTokuiMst.Location = New System.Drawing.Point(343, 3)
        Me.cmbRegexTokuiMst.Name = "cmbRegexTokuiMst"
        Me.cmbRegexTokuiMst.Size = New System.Drawing.Size(99, 23)
        Me.cmbRegexTokuiMst.TabIndex = 140
        '
        'txtChkSyohin
        '
        Me.txtChkSyohin.BorderWidth = 0
        Me.txtChkSyohin.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtChkSyohin.FocusedMessage = Nothing
        Me.txtChkSyohin.FocusedMessageControl = Nothing
        Me.txtChkSyohin.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtChkSyohin.Guide = ""
        Me.txtChkSyohin.Location = New System.Drawing.Point(143, 3)
        Me.txtChkSyohin.Name = "txtChkSyohin"
        Me.txtChkSyohin.Size = New System.Drawing.Size(133, 23)
        Me.txtChkSyohin.TabIndex = 138
        '
        'cmbGetSyoMst1
        '
        Me.cmbGetSyoMst1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetSyoMst1.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetSyoMst1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetSyoMst1.FormattingEnabled = True
        Me.cmbGetSyoMst1.Location = New System.Drawing.Point(278, 3)
        Me.cmbGetSyoMst1.Name = "cmbGetSyoMst1"
        Me.cmbGetSyoMst1.Size = New System.Drawing.Size(63, 23)
        Me.cmbGetSyoMst1.TabIndex = 142
        '
        'cmbGetSyoMst2
        '
        Me.cmbGetSyoMst2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetSyoMst2.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetSyoMst2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetSyoMst2.FormattingEnabled = True
        Me.cmbGetSyoMst2.Location = New System.Drawing.Point(343, 3)
        Me.cmbGetSyoMst2.Name = "cmbGetSyoMst2"
        Me.cmbGetSyoMst2.Size = New System.Drawing.Size(99, 23)
        Me.cmbGetSyoMst2.TabIndex = 140
        '
        'cmbSyoKoumoku
        '
        Me.cmbSyoKoumoku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSyoKoumoku.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSyoKoumoku.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSyoKoumoku.FormattingEnabled = True
        Me.cmbSyoKoumoku.IntegralHeight = False
        Me.cmbSyoKoumoku.Location = New System.Drawing.Point(2, 3)
        Me.cmbSyoKoumoku.Name = "cmbSyoKoumoku"
        Me.cmbSyoKoumoku.Size = New System.Drawing.Size(139, 23)
        Me.cmbSyoKoumoku.TabIndex = 136
        '
        'txtLimitedSyoRegex
        '
        Me.txtLimitedSyoRegex.BorderWidth = 0
        Me.txtLimitedSyoRegex.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLimitedSyoRegex.FocusedMessage = Nothing
        Me.txtLimitedSyoRegex.FocusedMessageControl = Nothing
        Me.txtLimitedSyoRegex.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLimitedSyoRegex.Guide = ""
        Me.txtLimitedSyoRegex.Location = New System.Drawing.Point(143, 3)
        Me.txtLimitedSyoRegex.Name = "txtLimitedSyoRegex"
        Me.txtLimitedSyoRegex.Size = New System.Drawing.Size(198, 23)
        Me.txtLimitedSyoRegex.TabIndex = 145
        '
        'cmbRegexSyoMst
        '
        Me.cmbRegexSyoMst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegexSyoMst.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegexSyoMst.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegexSyoMst.FormattingEnabled = True
        Me.cmbRegexSyoMst.Location = New System.Drawing.Point(343, 3)
        Me.cmbRegexSyoMst.Name = "cmbRegexSyoMst"
        Me.cmbRegexSyoMst.Size = New System.Drawing.Size(99, 23)
        Me.cmbRegexSyoMst.TabIndex = 140
        '
        'cmbRegexSyo
        '
        Me.cmbRegexSyo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegexSyo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegexSyo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegexSyo.FormattingEnabled = True
        Me.cmbRegexSyo.IntegralHeight = False
        Me.cmbRegexSyo.Location = New System.Drawing.Point(2, 3)
        Me.cmbRegexSyo.Name = "cmbRegexSyo"
        Me.cmbRegexSyo.Size = New System.Drawing.Size(139, 23)
        Me.cmbRegexSyo.TabIndex = 136
        '
        'txtLimitedSyoCode
        '
        Me.txtLimitedSyoCode.BorderWidth = 0
        Me.txtLimitedSyoCode.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLimitedSyoCode.FocusedMessage = Nothing
        Me.txtLimitedSyoCode.FocusedMessageControl = Nothing
        Me.txtLimitedSyoCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLimitedSyoCode.Guide = ""
        Me.txtLimitedSyoCode.Location = New System.Drawing.Point(2, 3)
        Me.txtLimitedSyoCode.Name = "txtLimitedSyoCode"
        Me.txtLimitedSyoCode.Size = New System.Drawing.Size(440, 23)
        Me.txtLimitedSyoCode.TabIndex = 145
        '
        'txtHbPassword
        '
        Me.txtHbPassword.BorderWidth = 0
        Me.txtHbPassword.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHbPassword.FocusedMessage = "パスワード"
        Me.txtHbPassword.FocusedMessageControl = Nothing
        Me.txtHbPassword.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.txtHbPassword.Guide = ""
        Me.txtHbPassword.Location = New System.Drawing.Point(393, 315)
        Me.txtHbPassword.Name = "txtHbPassword"
        Me.txtHbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtHbPassword.Size = New System.Drawing.Size(121, 20)
        Me.txtHbPassword.TabIndex = 25
        '
        'cmbStartupSelectData
        '
        Me.cmbStartupSelectData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStartupSelectData.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbStartupSelectData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbStartupSelectData.FormattingEnabled = True
        Me.cmbStartupSelectData.Location = New System.Drawing.Point(393, 341)
        Me.cmbStartupSelectData.Name = "cmbStartupSelectData"
        Me.cmbStartupSelectData.Size = New System.Drawing.Size(121, 21)
        Me.cmbStartupSelectData.TabIndex = 26
        '
        'cmbTransaction
        '
        Me.cmbTransaction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransaction.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTransaction.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTransaction.FormattingEnabled = True
        Me.cmbTransaction.Location = New System.Drawing.Point(393, 368)
        Me.cmbTransaction.Name = "cmbTransaction"
        Me.cmbTransaction.Size = New System.Drawing.Size(121, 21)
        Me.cmbTransaction.TabIndex = 27
        Me.ToolTip.SetToolTip(Me.cmbTransaction, "大臣トランザクション機能を使用します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """使用する""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ転送中は販売大臣の操作ができなくなりますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "処理途中でキャンセルしてもデータは書き込まれません。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & """使用しない""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データ転送中でも販売大臣の操作はできますが、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "キャンセルしても途中までのデータが書き込まれています。")
        '
        'cmbHasuKbn
        '
        Me.cmbHasuKbn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHasuKbn.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHasuKbn.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHasuKbn.FormattingEnabled = True
        Me.cmbHasuKbn.Location = New System.Drawing.Point(393, 129)
        Me.cmbHasuKbn.Name = "cmbHasuKbn"
        Me.cmbHasuKbn.Size = New System.Drawing.Size(121, 21)
        Me.cmbHasuKbn.TabIndex = 18
        '
        'cmbGetMaster
        '
        Me.cmbGetMaster.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetMaster.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetMaster.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetMaster.FormattingEnabled = True
        Me.cmbGetMaster.Location = New System.Drawing.Point(393, 103)
        Me.cmbGetMaster.Name = "cmbGetMaster"
        Me.cmbGetMaster.Size = New System.Drawing.Size(121, 21)
        Me.cmbGetMaster.TabIndex = 17
        Me.ToolTip.SetToolTip(Me.cmbGetMaster, "レジマスタの転送をデータベース形式で直接行うか" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキスト形式で行うか選択します。")
        '
        'cmbGetUriage
        '
        Me.cmbGetUriage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetUriage.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetUriage.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetUriage.FormattingEnabled = True
        Me.cmbGetUriage.Location = New System.Drawing.Point(393, 76)
        Me.cmbGetUriage.Name = "cmbGetUriage"
        Me.cmbGetUriage.Size = New System.Drawing.Size(121, 21)
        Me.cmbGetUriage.TabIndex = 16
        Me.ToolTip.SetToolTip(Me.cmbGetUriage, "レジ売上の取得をデータベース形式で直接行うか" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキスト形式で行うか選択します。")
        '
        'cmbMultiplier
        '
        Me.cmbMultiplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMultiplier.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMultiplier.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMultiplier.FormattingEnabled = True
        Me.cmbMultiplier.Location = New System.Drawing.Point(393, 49)
        Me.cmbMultiplier.Name = "cmbMultiplier"
        Me.cmbMultiplier.Size = New System.Drawing.Size(121, 21)
        Me.cmbMultiplier.TabIndex = 15
        Me.ToolTip.SetToolTip(Me.cmbMultiplier, "レジ数量に指定された項目を乗じて転送します。")
        '
        'cmbSendSuryo
        '
        Me.cmbSendSuryo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSendSuryo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSendSuryo.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSendSuryo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSendSuryo.FormattingEnabled = True
        Me.cmbSendSuryo.Location = New System.Drawing.Point(393, 22)
        Me.cmbSendSuryo.Name = "cmbSendSuryo"
        Me.cmbSendSuryo.Size = New System.Drawing.Size(121, 21)
        Me.cmbSendSuryo.TabIndex = 14
        Me.ToolTip.SetToolTip(Me.cmbSendSuryo, "レジ売上の数量をどの項目として転送するか指定します。")
        '
        'cmbGetZaikoSouko
        '
        Me.cmbGetZaikoSouko.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetZaikoSouko.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGetZaikoSouko.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbGetZaikoSouko.FormattingEnabled = True
        Me.cmbGetZaikoSouko.Location = New System.Drawing.Point(145, 341)
        Me.cmbGetZaikoSouko.Name = "cmbGetZaikoSouko"
        Me.cmbGetZaikoSouko.Size = New System.Drawing.Size(121, 21)
        Me.cmbGetZaikoSouko.TabIndex = 12
        Me.ToolTip.SetToolTip(Me.cmbGetZaikoSouko, "在庫取得倉庫を指定します。")
        '
        'cmbTokuiCodeRep
        '
        Me.cmbTokuiCodeRep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTokuiCodeRep.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTokuiCodeRep.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTokuiCodeRep.FormattingEnabled = True
        Me.cmbTokuiCodeRep.Location = New System.Drawing.Point(145, 235)
        Me.cmbTokuiCodeRep.Name = "cmbTokuiCodeRep"
        Me.cmbTokuiCodeRep.Size = New System.Drawing.Size(121, 21)
        Me.cmbTokuiCodeRep.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.cmbTokuiCodeRep, "販売大臣の得意先コード体系とレジの得意先コード体系が" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "合わない場合等に指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（販売大臣で得意先コードに半角整数を使用している等）")
        '
        'cmbShiireCodeRep
        '
        Me.cmbShiireCodeRep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShiireCodeRep.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShiireCodeRep.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbShiireCodeRep.FormattingEnabled = True
        Me.cmbShiireCodeRep.Location = New System.Drawing.Point(145, 208)
        Me.cmbShiireCodeRep.Name = "cmbShiireCodeRep"
        Me.cmbShiireCodeRep.Size = New System.Drawing.Size(121, 21)
        Me.cmbShiireCodeRep.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.cmbShiireCodeRep, "販売大臣の仕入先コード体系とレジの仕入先コード体系が" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "合わない場合等に指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（販売大臣で仕入先コードに半角整数を使用している等）")
        '
        'cmbBumonCodeAdd
        '
        Me.cmbBumonCodeAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBumonCodeAdd.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbBumonCodeAdd.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbBumonCodeAdd.FormattingEnabled = True
        Me.cmbBumonCodeAdd.Location = New System.Drawing.Point(145, 289)
        Me.cmbBumonCodeAdd.Name = "cmbBumonCodeAdd"
        Me.cmbBumonCodeAdd.Size = New System.Drawing.Size(121, 21)
        Me.cmbBumonCodeAdd.TabIndex = 10
        Me.ToolTip.SetToolTip(Me.cmbBumonCodeAdd, "レジ転送時に指定された部門で伝票を作成します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(売上・入金共通)")
        '
        'cmbSoukoCodeAdd
        '
        Me.cmbSoukoCodeAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSoukoCodeAdd.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSoukoCodeAdd.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSoukoCodeAdd.FormattingEnabled = True
        Me.cmbSoukoCodeAdd.Location = New System.Drawing.Point(145, 262)
        Me.cmbSoukoCodeAdd.Name = "cmbSoukoCodeAdd"
        Me.cmbSoukoCodeAdd.Size = New System.Drawing.Size(121, 21)
        Me.cmbSoukoCodeAdd.TabIndex = 9
        Me.ToolTip.SetToolTip(Me.cmbSoukoCodeAdd, "レジ転送時に指定された倉庫で伝票を作成します。")
        '
        'cmbSyoCodeRep
        '
        Me.cmbSyoCodeRep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSyoCodeRep.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSyoCodeRep.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSyoCodeRep.FormattingEnabled = True
        Me.cmbSyoCodeRep.Location = New System.Drawing.Point(145, 181)
        Me.cmbSyoCodeRep.Name = "cmbSyoCodeRep"
        Me.cmbSyoCodeRep.Size = New System.Drawing.Size(121, 21)
        Me.cmbSyoCodeRep.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.cmbSyoCodeRep, "販売大臣の商品コード体系とレジの商品コード体系が" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "合わない場合等に指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（販売大臣で商品コードに半角整数を使用している等）")
        '
        'cmbUseTankZero
        '
        Me.cmbUseTankZero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUseTankZero.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbUseTankZero.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbUseTankZero.FormattingEnabled = True
        Me.cmbUseTankZero.Location = New System.Drawing.Point(145, 155)
        Me.cmbUseTankZero.Name = "cmbUseTankZero"
        Me.cmbUseTankZero.Size = New System.Drawing.Size(121, 21)
        Me.cmbUseTankZero.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.cmbUseTankZero, "使用単価で指定して項目の値が0だった場合に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この項目を使用します。")
        '
        'cmbUseTank
        '
        Me.cmbUseTank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUseTank.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbUseTank.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbUseTank.FormattingEnabled = True
        Me.cmbUseTank.Location = New System.Drawing.Point(145, 129)
        Me.cmbUseTank.Name = "cmbUseTank"
        Me.cmbUseTank.Size = New System.Drawing.Size(121, 21)
        Me.cmbUseTank.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.cmbUseTank, "レジで使用する単価を選択します。")
        '
        'cmbRegiKana
        '
        Me.cmbRegiKana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegiKana.FocusedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbRegiKana.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbRegiKana.FormattingEnabled = True
        Me.cmbRegiKana.Location = New System.Drawing.Point(145, 103)
        Me.cmbRegiKana.Name = "cmbRegiKana"
        Me.cmbRegiKana.Size = New System.Drawing.Size(121, 21)
        Me.cmbRegiKana.TabIndex = 3
    End Sub

End Class
