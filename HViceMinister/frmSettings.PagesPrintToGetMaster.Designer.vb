Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializePagesPrintToGetMaster()
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(22, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 23)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "DBバックアップ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 23)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "データベース"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.pagePrint)
        Me.TabControl.Controls.Add(Me.pageDir)
        Me.TabControl.Controls.Add(Me.pageBackUp)
        Me.TabControl.Controls.Add(Me.pageHandy)
        Me.TabControl.Controls.Add(Me.pageGetMaster)
        Me.TabControl.Controls.Add(Me.pageMasterList)
        Me.TabControl.Controls.Add(Me.pageAcquisitionLimit)
        Me.TabControl.Controls.Add(Me.pageRegiHb1)
        Me.TabControl.Controls.Add(Me.pageRegiHb2)
        Me.TabControl.Controls.Add(Me.pageOther)
        Me.TabControl.Controls.Add(Me.pageHosyu)
        Me.TabControl.ItemSize = New System.Drawing.Size(1, 18)
        Me.TabControl.Location = New System.Drawing.Point(229, 16)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(565, 432)
        Me.TabControl.TabIndex = 139
        '
        'pagePrint
        '
        Me.pagePrint.Controls.Add(Me.GroupBox6)
        Me.pagePrint.Controls.Add(Me.lblBarCode)
        Me.pagePrint.Controls.Add(Me.chkPrtDialog)
        Me.pagePrint.Controls.Add(Me.cmbLabel)
        Me.pagePrint.Controls.Add(Me.Label69)
        Me.pagePrint.Controls.Add(Me.Label62)
        Me.pagePrint.Controls.Add(Me.Label52)
        Me.pagePrint.Controls.Add(Me.lbl71)
        Me.pagePrint.Controls.Add(Me.lbl70)
        Me.pagePrint.Controls.Add(Me.cmbSearch)
        Me.pagePrint.Controls.Add(Me.cmbLabelMeisyo)
        Me.pagePrint.Controls.Add(Me.cmbBarCode)
        Me.pagePrint.Controls.Add(Me.cmbReport)
        Me.pagePrint.Location = New System.Drawing.Point(4, 22)
        Me.pagePrint.Name = "pagePrint"
        Me.pagePrint.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePrint.Size = New System.Drawing.Size(557, 406)
        Me.pagePrint.TabIndex = 1
        Me.pagePrint.Text = "印刷"
        Me.pagePrint.UseVisualStyleBackColor = True

        '
        'lblBarCode
        '
        Me.lblBarCode.AutoSize = True
        Me.lblBarCode.ForeColor = System.Drawing.Color.Red
        Me.lblBarCode.Location = New System.Drawing.Point(197, 150)
        Me.lblBarCode.Name = "lblBarCode"
        Me.lblBarCode.Size = New System.Drawing.Size(86, 12)
        Me.lblBarCode.TabIndex = 14
        Me.lblBarCode.Text = "バーコードの説明"

        '
        'chkPrtDialog
        '
        Me.chkPrtDialog.AutoSize = True
        Me.chkPrtDialog.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPrtDialog.Location = New System.Drawing.Point(92, 114)
        Me.chkPrtDialog.Name = "chkPrtDialog"
        Me.chkPrtDialog.Size = New System.Drawing.Size(136, 17)
        Me.chkPrtDialog.TabIndex = 13
        Me.chkPrtDialog.Text = "印刷ダイアログの表示"
        Me.chkPrtDialog.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.Location = New System.Drawing.Point(32, 202)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(53, 12)
        Me.Label69.TabIndex = 11
        Me.Label69.Text = "検索条件"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.Location = New System.Drawing.Point(32, 176)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(57, 12)
        Me.Label62.TabIndex = 11
        Me.Label62.Text = "ラベル名称"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(32, 150)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(52, 12)
        Me.Label52.TabIndex = 11
        Me.Label52.Text = "バーコード"
        '
        'lbl71
        '
        Me.lbl71.AutoSize = True
        Me.lbl71.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl71.Location = New System.Drawing.Point(32, 77)
        Me.lbl71.Name = "lbl71"
        Me.lbl71.Size = New System.Drawing.Size(45, 12)
        Me.lbl71.TabIndex = 11
        Me.lbl71.Text = "帳　　票"
        '
        'lbl70
        '
        Me.lbl70.AutoSize = True
        Me.lbl70.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl70.Location = New System.Drawing.Point(32, 34)
        Me.lbl70.Name = "lbl70"
        Me.lbl70.Size = New System.Drawing.Size(46, 12)
        Me.lbl70.TabIndex = 9
        Me.lbl70.Text = "ロール紙"
        '
        'pageDir
        '
        Me.pageDir.Controls.Add(Me.txtRegiTextMaster)
        Me.pageDir.Controls.Add(Me.txtRegiTextData)
        Me.pageDir.Controls.Add(Me.txtRegiDb)
        Me.pageDir.Controls.Add(Me.txtHtBackup)
        Me.pageDir.Controls.Add(Me.txtHtSend)
        Me.pageDir.Controls.Add(Me.txtHtRecv)
        Me.pageDir.Controls.Add(Me.btnRegiTextMaster)
        Me.pageDir.Controls.Add(Me.btnRegiTextData)
        Me.pageDir.Controls.Add(Me.Label25)
        Me.pageDir.Controls.Add(Me.btnRegiDb)
        Me.pageDir.Controls.Add(Me.Label40)
        Me.pageDir.Controls.Add(Me.btnHtBackUp)
        Me.pageDir.Controls.Add(Me.Label13)
        Me.pageDir.Controls.Add(Me.Label10)
        Me.pageDir.Controls.Add(Me.btnHtSend)
        Me.pageDir.Controls.Add(Me.Label9)
        Me.pageDir.Controls.Add(Me.btnHtRecv)
        Me.pageDir.Controls.Add(Me.Label3)
        Me.pageDir.Controls.Add(Me.btnDbBk)
        Me.pageDir.Controls.Add(Me.btnDb)
        Me.pageDir.Controls.Add(Me.lbl81)
        Me.pageDir.Controls.Add(Me.lbl80)
        Me.pageDir.Controls.Add(Me.txtDbBkFolder)
        Me.pageDir.Controls.Add(Me.txtDbFolder)
        Me.pageDir.Location = New System.Drawing.Point(4, 22)
        Me.pageDir.Name = "pageDir"
        Me.pageDir.Padding = New System.Windows.Forms.Padding(3)
        Me.pageDir.Size = New System.Drawing.Size(557, 406)
        Me.pageDir.TabIndex = 2
        Me.pageDir.Text = "フォルダー"
        Me.pageDir.UseVisualStyleBackColor = True
        '
        'btnRegiTextMaster
        '
        Me.btnRegiTextMaster.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegiTextMaster.Location = New System.Drawing.Point(458, 222)
        Me.btnRegiTextMaster.Name = "btnRegiTextMaster"
        Me.btnRegiTextMaster.Size = New System.Drawing.Size(68, 23)
        Me.btnRegiTextMaster.TabIndex = 31
        Me.btnRegiTextMaster.Text = "参 照..."
        Me.btnRegiTextMaster.UseVisualStyleBackColor = True
        '
        'btnRegiTextData
        '
        Me.btnRegiTextData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegiTextData.Location = New System.Drawing.Point(458, 194)
        Me.btnRegiTextData.Name = "btnRegiTextData"
        Me.btnRegiTextData.Size = New System.Drawing.Size(68, 23)
        Me.btnRegiTextData.TabIndex = 31
        Me.btnRegiTextData.Text = "参 照..."
        Me.btnRegiTextData.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(14, 222)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 23)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "レジマスタ"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRegiDb
        '
        Me.btnRegiDb.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRegiDb.Location = New System.Drawing.Point(458, 166)
        Me.btnRegiDb.Name = "btnRegiDb"
        Me.btnRegiDb.Size = New System.Drawing.Size(68, 23)
        Me.btnRegiDb.TabIndex = 31
        Me.btnRegiDb.Text = "参 照..."
        Me.btnRegiDb.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(14, 194)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 23)
        Me.Label40.TabIndex = 29
        Me.Label40.Text = "レジデータ"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHtBackUp
        '
        Me.btnHtBackUp.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHtBackUp.Location = New System.Drawing.Point(458, 136)
        Me.btnHtBackUp.Name = "btnHtBackUp"
        Me.btnHtBackUp.Size = New System.Drawing.Size(68, 23)
        Me.btnHtBackUp.TabIndex = 31
        Me.btnHtBackUp.Text = "参 照..."
        Me.btnHtBackUp.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(14, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 23)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "レジデータベース"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 23)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "HTバックアップ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHtSend
        '
        Me.btnHtSend.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHtSend.Location = New System.Drawing.Point(458, 106)
        Me.btnHtSend.Name = "btnHtSend"
        Me.btnHtSend.Size = New System.Drawing.Size(68, 23)
        Me.btnHtSend.TabIndex = 28
        Me.btnHtSend.Text = "参 照..."
        Me.btnHtSend.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 23)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "ハンディ送信"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHtRecv
        '
        Me.btnHtRecv.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHtRecv.Location = New System.Drawing.Point(458, 76)
        Me.btnHtRecv.Name = "btnHtRecv"
        Me.btnHtRecv.Size = New System.Drawing.Size(68, 23)
        Me.btnHtRecv.TabIndex = 25
        Me.btnHtRecv.Text = "参 照..."
        Me.btnHtRecv.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 23)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "ハンディ受信"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDbBk
        '
        Me.btnDbBk.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDbBk.Location = New System.Drawing.Point(458, 46)
        Me.btnDbBk.Name = "btnDbBk"
        Me.btnDbBk.Size = New System.Drawing.Size(68, 23)
        Me.btnDbBk.TabIndex = 22
        Me.btnDbBk.Text = "参 照..."
        Me.btnDbBk.UseVisualStyleBackColor = True
        '
        'btnDb
        '
        Me.btnDb.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDb.Location = New System.Drawing.Point(458, 16)
        Me.btnDb.Name = "btnDb"
        Me.btnDb.Size = New System.Drawing.Size(68, 23)
        Me.btnDb.TabIndex = 21
        Me.btnDb.Text = "参 照..."
        Me.btnDb.UseVisualStyleBackColor = True
        '
        'lbl81
        '
        Me.lbl81.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl81.Location = New System.Drawing.Point(14, 46)
        Me.lbl81.Name = "lbl81"
        Me.lbl81.Size = New System.Drawing.Size(81, 23)
        Me.lbl81.TabIndex = 19
        Me.lbl81.Text = "DBバックアップ"
        Me.lbl81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl80
        '
        Me.lbl80.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl80.Location = New System.Drawing.Point(14, 16)
        Me.lbl80.Name = "lbl80"
        Me.lbl80.Size = New System.Drawing.Size(81, 23)
        Me.lbl80.TabIndex = 17
        Me.lbl80.Text = "データベース"
        Me.lbl80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pageBackUp
        '
        Me.pageBackUp.Controls.Add(Me.Label2)
        Me.pageBackUp.Controls.Add(Me.GroupBox2)
        Me.pageBackUp.Controls.Add(Me.numBackUpDate)
        Me.pageBackUp.Controls.Add(Me.Label1)
        Me.pageBackUp.Location = New System.Drawing.Point(4, 22)
        Me.pageBackUp.Name = "pageBackUp"
        Me.pageBackUp.Padding = New System.Windows.Forms.Padding(3)
        Me.pageBackUp.Size = New System.Drawing.Size(557, 406)
        Me.pageBackUp.TabIndex = 3
        Me.pageBackUp.Text = "バックアップ"
        Me.pageBackUp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "バックアップの保管数"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "保管数を過ぎたバックアップは起動時に"
        '
        'pageHandy
        '
        Me.pageHandy.Controls.Add(Me.GroupBox5)
        Me.pageHandy.Controls.Add(Me.GBox5)
        Me.pageHandy.Controls.Add(Me.GBox6)
        Me.pageHandy.Controls.Add(Me.GroupBox3)
        Me.pageHandy.Controls.Add(Me.groupBox1)
        Me.pageHandy.Location = New System.Drawing.Point(4, 22)
        Me.pageHandy.Name = "pageHandy"
        Me.pageHandy.Padding = New System.Windows.Forms.Padding(3)
        Me.pageHandy.Size = New System.Drawing.Size(557, 406)
        Me.pageHandy.TabIndex = 4
        Me.pageHandy.Text = "ハンディ"
        Me.pageHandy.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbHtInputTanka)
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.cmbHtShiDenSyu)
        Me.GroupBox5.Controls.Add(Me.Label64)
        Me.GroupBox5.Controls.Add(Me.cmbHtUriDenSyu)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.cmbHtAfterData)
        Me.GroupBox5.Controls.Add(Me.Label61)
        Me.GroupBox5.Location = New System.Drawing.Point(30, 294)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(496, 100)
        Me.GroupBox5.TabIndex = 108
        Me.GroupBox5.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(253, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(71, 12)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "入力単価が０"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(16, 73)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(65, 12)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "仕入伝票種"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(16, 46)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(65, 12)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "売上伝票種"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(16, 19)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 12)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "転送後のデータ"
        '
        'GBox5
        '
        Me.GBox5.Controls.Add(Me.Label57)
        Me.GBox5.Controls.Add(Me.Label23)
        Me.GBox5.Controls.Add(Me.txtHtRcvItaku)
        Me.GBox5.Controls.Add(Me.txtHtRcvFurikae)
        Me.GBox5.Controls.Add(Me.txtHtRcvTana)
        Me.GBox5.Controls.Add(Me.txtHtRcvUri)
        Me.GBox5.Controls.Add(Me.txtHtRcvShiire)
        Me.GBox5.Controls.Add(Me.lbl53)
        Me.GBox5.Controls.Add(Me.lbl52)
        Me.GBox5.Controls.Add(Me.lbl51)
        Me.GBox5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GBox5.Location = New System.Drawing.Point(283, 97)
        Me.GBox5.Name = "GBox5"
        Me.GBox5.Size = New System.Drawing.Size(243, 185)
        Me.GBox5.TabIndex = 107
        Me.GBox5.TabStop = False
        Me.GBox5.Text = "HT受信データファイル名"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(22, 144)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(47, 23)
        Me.Label57.TabIndex = 21
        Me.Label57.Text = "委　託"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(22, 116)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(47, 23)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "振　替"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl53
        '
        Me.lbl53.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl53.ForeColor = System.Drawing.Color.Black
        Me.lbl53.Location = New System.Drawing.Point(22, 86)
        Me.lbl53.Name = "lbl53"
        Me.lbl53.Size = New System.Drawing.Size(47, 23)
        Me.lbl53.TabIndex = 8
        Me.lbl53.Text = "棚　卸"
        Me.lbl53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl52
        '
        Me.lbl52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl52.ForeColor = System.Drawing.Color.Black
        Me.lbl52.Location = New System.Drawing.Point(22, 27)
        Me.lbl52.Name = "lbl52"
        Me.lbl52.Size = New System.Drawing.Size(47, 23)
        Me.lbl52.TabIndex = 4
        Me.lbl52.Text = "売　上"
        Me.lbl52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl51
        '
        Me.lbl51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl51.ForeColor = System.Drawing.Color.Black
        Me.lbl51.Location = New System.Drawing.Point(22, 56)
        Me.lbl51.Name = "lbl51"
        Me.lbl51.Size = New System.Drawing.Size(47, 23)
        Me.lbl51.TabIndex = 2
        Me.lbl51.Text = "仕　入"
        Me.lbl51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBox6
        '
        Me.GBox6.Controls.Add(Me.txtSndMstSouko)
        Me.GBox6.Controls.Add(Me.txtSndMstTanto)
        Me.GBox6.Controls.Add(Me.txtSndMstTokui)
        Me.GBox6.Controls.Add(Me.txtSndMstShiire)
        Me.GBox6.Controls.Add(Me.txtSndMstSyohin)
        Me.GBox6.Controls.Add(Me.lbl61)
        Me.GBox6.Controls.Add(Me.lbl60)
        Me.GBox6.Controls.Add(Me.lbl62)
        Me.GBox6.Controls.Add(Me.lbl63)
        Me.GBox6.Controls.Add(Me.lbl64)
        Me.GBox6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.GBox6.Location = New System.Drawing.Point(30, 97)
        Me.GBox6.Name = "GBox6"
        Me.GBox6.Size = New System.Drawing.Size(237, 185)
        Me.GBox6.TabIndex = 106
        Me.GBox6.TabStop = False
        Me.GBox6.Text = "HT送信マスタファイル名"
        '
        'lbl61
        '
        Me.lbl61.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl61.Location = New System.Drawing.Point(14, 116)
        Me.lbl61.Name = "lbl61"
        Me.lbl61.Size = New System.Drawing.Size(65, 23)
        Me.lbl61.TabIndex = 14
        Me.lbl61.Text = "倉　庫"
        Me.lbl61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl60
        '
        Me.lbl60.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl60.Location = New System.Drawing.Point(14, 146)
        Me.lbl60.Name = "lbl60"
        Me.lbl60.Size = New System.Drawing.Size(65, 23)
        Me.lbl60.TabIndex = 11
        Me.lbl60.Text = "担当者"
        Me.lbl60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl62
        '
        Me.lbl62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl62.Location = New System.Drawing.Point(14, 86)
        Me.lbl62.Name = "lbl62"
        Me.lbl62.Size = New System.Drawing.Size(65, 23)
        Me.lbl62.TabIndex = 8
        Me.lbl62.Text = "得意先"
        Me.lbl62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl63
        '
        Me.lbl63.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl63.Location = New System.Drawing.Point(14, 56)
        Me.lbl63.Name = "lbl63"
        Me.lbl63.Size = New System.Drawing.Size(65, 23)
        Me.lbl63.TabIndex = 4
        Me.lbl63.Text = "仕入先"
        Me.lbl63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl64
        '
        Me.lbl64.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl64.Location = New System.Drawing.Point(14, 27)
        Me.lbl64.Name = "lbl64"
        Me.lbl64.Size = New System.Drawing.Size(65, 23)
        Me.lbl64.TabIndex = 2
        Me.lbl64.Text = "商　品"
        Me.lbl64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.btnSendDen)
        Me.GroupBox3.Controls.Add(Me.txtDenNo)
        Me.GroupBox3.Location = New System.Drawing.Point(283, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(243, 73)
        Me.GroupBox3.TabIndex = 105
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ハンディファイル"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 37)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "伝票番号"
        '
        'btnSendDen
        '
        Me.btnSendDen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSendDen.Location = New System.Drawing.Point(145, 28)
        Me.btnSendDen.Name = "btnSendDen"
        Me.btnSendDen.Size = New System.Drawing.Size(77, 26)
        Me.btnSendDen.TabIndex = 2
        Me.btnSendDen.Text = "送　信"
        Me.btnSendDen.UseVisualStyleBackColor = True
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.Label21)
        Me.groupBox1.Controls.Add(Me.txtPorNo)
        Me.groupBox1.Controls.Add(Me.btnPortSearch)
        Me.groupBox1.Location = New System.Drawing.Point(30, 10)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(237, 73)
        Me.groupBox1.TabIndex = 104
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "使用ポート"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(43, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 12)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "COM"
        '
        'btnPortSearch
        '
        Me.btnPortSearch.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPortSearch.Location = New System.Drawing.Point(145, 27)
        Me.btnPortSearch.Name = "btnPortSearch"
        Me.btnPortSearch.Size = New System.Drawing.Size(77, 26)
        Me.btnPortSearch.TabIndex = 1
        Me.btnPortSearch.Text = "検　索"
        Me.btnPortSearch.UseVisualStyleBackColor = True
        '
        'pageGetMaster
        '
        Me.pageGetMaster.Controls.Add(Me.GBox10)
        Me.pageGetMaster.Controls.Add(Me.chkSouko)
        Me.pageGetMaster.Controls.Add(Me.chkSyohin)
        Me.pageGetMaster.Controls.Add(Me.chkGenZaiko)
        Me.pageGetMaster.Controls.Add(Me.chkSyoBun1)
        Me.pageGetMaster.Controls.Add(Me.chkTankaRireki)
        Me.pageGetMaster.Controls.Add(Me.chkSyoBun2)
        Me.pageGetMaster.Controls.Add(Me.chkSyoBun3)
        Me.pageGetMaster.Controls.Add(Me.chkNounyu)
        Me.pageGetMaster.Controls.Add(Me.chkSyoBun4)
        Me.pageGetMaster.Controls.Add(Me.chkSyoBun5)
        Me.pageGetMaster.Controls.Add(Me.chkBumon5)
        Me.pageGetMaster.Controls.Add(Me.chkTantoBun1)
        Me.pageGetMaster.Controls.Add(Me.chkBumon3)
        Me.pageGetMaster.Controls.Add(Me.chkTanto)
        Me.pageGetMaster.Controls.Add(Me.chkBumon4)
        Me.pageGetMaster.Controls.Add(Me.chkTokui)
        Me.pageGetMaster.Controls.Add(Me.chkTokuiBun1)
        Me.pageGetMaster.Controls.Add(Me.chkTokuiBun2)
        Me.pageGetMaster.Controls.Add(Me.chkShiireBun5)
        Me.pageGetMaster.Controls.Add(Me.chkTokuiBun3)
        Me.pageGetMaster.Controls.Add(Me.chkBumon2)
        Me.pageGetMaster.Controls.Add(Me.chkShiireBun4)
        Me.pageGetMaster.Controls.Add(Me.chkBumon1)
        Me.pageGetMaster.Controls.Add(Me.chkTokuiBun4)
        Me.pageGetMaster.Controls.Add(Me.chkShiireBun3)
        Me.pageGetMaster.Controls.Add(Me.chkTokuiBun5)
        Me.pageGetMaster.Controls.Add(Me.chkShiire)
        Me.pageGetMaster.Controls.Add(Me.chkShiireBun1)
        Me.pageGetMaster.Controls.Add(Me.chkShiireBun2)
        Me.pageGetMaster.Location = New System.Drawing.Point(4, 22)
        Me.pageGetMaster.Name = "pageGetMaster"
        Me.pageGetMaster.Padding = New System.Windows.Forms.Padding(3)
        Me.pageGetMaster.Size = New System.Drawing.Size(557, 406)
        Me.pageGetMaster.TabIndex = 6
        Me.pageGetMaster.Text = "取得マスタ"
        Me.pageGetMaster.UseVisualStyleBackColor = True

        '
        'GBox10
        '
        Me.GBox10.Controls.Add(Me.chkGetNumeric)
        Me.GBox10.Controls.Add(Me.cmbTantoKeta)
        Me.GBox10.Controls.Add(Me.lbl36)
        Me.GBox10.Controls.Add(Me.NumTantoKeta)
        Me.GBox10.Controls.Add(Me.cmbSoukoKeta)
        Me.GBox10.Controls.Add(Me.lbl35)
        Me.GBox10.Controls.Add(Me.NumSoukoKeta)
        Me.GBox10.Controls.Add(Me.cmbTokuiKeta)
        Me.GBox10.Controls.Add(Me.lbl34)
        Me.GBox10.Controls.Add(Me.NumTokuiKeta)
        Me.GBox10.Controls.Add(Me.cmbShiireKeta)
        Me.GBox10.Controls.Add(Me.lbl33)
        Me.GBox10.Controls.Add(Me.NumShiireKeta)
        Me.GBox10.Controls.Add(Me.cmbSyohinKeta)
        Me.GBox10.Controls.Add(Me.lbl32)
        Me.GBox10.Controls.Add(Me.NumSyohinKeta)
        Me.GBox10.Controls.Add(Me.lbl30)
        Me.GBox10.Controls.Add(Me.lbl31)
        Me.GBox10.Controls.Add(Me.lbl29)
        Me.GBox10.Controls.Add(Me.lbl28)
        Me.GBox10.Controls.Add(Me.lbl27)
        Me.GBox10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GBox10.Location = New System.Drawing.Point(29, 224)
        Me.GBox10.Name = "GBox10"
        Me.GBox10.Size = New System.Drawing.Size(491, 104)
        Me.GBox10.TabIndex = 111
        Me.GBox10.TabStop = False
        Me.GBox10.Text = "桁数"
        '
        'lbl36
        '
        Me.lbl36.AutoSize = True
        Me.lbl36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl36.Location = New System.Drawing.Point(367, 49)
        Me.lbl36.Name = "lbl36"
        Me.lbl36.Size = New System.Drawing.Size(17, 12)
        Me.lbl36.TabIndex = 35
        Me.lbl36.Text = "桁"
        Me.lbl36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumTantoKeta
        '
        Me.NumTantoKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumTantoKeta.Location = New System.Drawing.Point(322, 45)
        Me.NumTantoKeta.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumTantoKeta.Name = "NumTantoKeta"
        Me.NumTantoKeta.Size = New System.Drawing.Size(40, 20)
        Me.NumTantoKeta.TabIndex = 34
        Me.NumTantoKeta.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lbl35
        '
        Me.lbl35.AutoSize = True
        Me.lbl35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl35.Location = New System.Drawing.Point(367, 21)
        Me.lbl35.Name = "lbl35"
        Me.lbl35.Size = New System.Drawing.Size(17, 12)
        Me.lbl35.TabIndex = 32
        Me.lbl35.Text = "桁"
        Me.lbl35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumSoukoKeta
        '
        Me.NumSoukoKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumSoukoKeta.Location = New System.Drawing.Point(322, 17)
        Me.NumSoukoKeta.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumSoukoKeta.Name = "NumSoukoKeta"
        Me.NumSoukoKeta.Size = New System.Drawing.Size(40, 20)
        Me.NumSoukoKeta.TabIndex = 31
        Me.NumSoukoKeta.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lbl34
        '
        Me.lbl34.AutoSize = True
        Me.lbl34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl34.Location = New System.Drawing.Point(134, 77)
        Me.lbl34.Name = "lbl34"
        Me.lbl34.Size = New System.Drawing.Size(17, 12)
        Me.lbl34.TabIndex = 29
        Me.lbl34.Text = "桁"
        Me.lbl34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumTokuiKeta
        '
        Me.NumTokuiKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumTokuiKeta.Location = New System.Drawing.Point(89, 73)
        Me.NumTokuiKeta.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumTokuiKeta.Name = "NumTokuiKeta"
        Me.NumTokuiKeta.Size = New System.Drawing.Size(40, 20)
        Me.NumTokuiKeta.TabIndex = 28
        Me.NumTokuiKeta.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lbl33
        '
        Me.lbl33.AutoSize = True
        Me.lbl33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl33.Location = New System.Drawing.Point(134, 49)
        Me.lbl33.Name = "lbl33"
        Me.lbl33.Size = New System.Drawing.Size(17, 12)
        Me.lbl33.TabIndex = 26
        Me.lbl33.Text = "桁"
        Me.lbl33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumShiireKeta
        '
        Me.NumShiireKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumShiireKeta.Location = New System.Drawing.Point(89, 45)
        Me.NumShiireKeta.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumShiireKeta.Name = "NumShiireKeta"
        Me.NumShiireKeta.Size = New System.Drawing.Size(40, 20)
        Me.NumShiireKeta.TabIndex = 25
        Me.NumShiireKeta.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lbl32
        '
        Me.lbl32.AutoSize = True
        Me.lbl32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl32.Location = New System.Drawing.Point(134, 21)
        Me.lbl32.Name = "lbl32"
        Me.lbl32.Size = New System.Drawing.Size(17, 12)
        Me.lbl32.TabIndex = 23
        Me.lbl32.Text = "桁"
        Me.lbl32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumSyohinKeta
        '
        Me.NumSyohinKeta.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumSyohinKeta.Location = New System.Drawing.Point(89, 17)
        Me.NumSyohinKeta.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumSyohinKeta.Name = "NumSyohinKeta"
        Me.NumSyohinKeta.Size = New System.Drawing.Size(40, 20)
        Me.NumSyohinKeta.TabIndex = 22
        Me.NumSyohinKeta.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'lbl30
        '
        Me.lbl30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl30.Location = New System.Drawing.Point(249, 16)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(66, 23)
        Me.lbl30.TabIndex = 14
        Me.lbl30.Text = "倉　庫"
        Me.lbl30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl31
        '
        Me.lbl31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl31.Location = New System.Drawing.Point(247, 44)
        Me.lbl31.Name = "lbl31"
        Me.lbl31.Size = New System.Drawing.Size(68, 23)
        Me.lbl31.TabIndex = 11
        Me.lbl31.Text = "担当者"
        Me.lbl31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl29
        '
        Me.lbl29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl29.Location = New System.Drawing.Point(14, 72)
        Me.lbl29.Name = "lbl29"
        Me.lbl29.Size = New System.Drawing.Size(70, 23)
        Me.lbl29.TabIndex = 8
        Me.lbl29.Text = "得意先"
        Me.lbl29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl28
        '
        Me.lbl28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl28.Location = New System.Drawing.Point(14, 44)
        Me.lbl28.Name = "lbl28"
        Me.lbl28.Size = New System.Drawing.Size(70, 23)
        Me.lbl28.TabIndex = 4
        Me.lbl28.Text = "仕入先"
        Me.lbl28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl27
        '
        Me.lbl27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl27.Location = New System.Drawing.Point(18, 16)
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Size = New System.Drawing.Size(64, 23)
        Me.lbl27.TabIndex = 2
        Me.lbl27.Text = "商　品"
        Me.lbl27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSouko
        '
        Me.chkSouko.AutoSize = True
        Me.chkSouko.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSouko.Location = New System.Drawing.Point(351, 157)
        Me.chkSouko.Name = "chkSouko"
        Me.chkSouko.Size = New System.Drawing.Size(52, 17)
        Me.chkSouko.TabIndex = 73
        Me.chkSouko.Text = "倉庫"
        Me.chkSouko.UseVisualStyleBackColor = True
        '
        'chkSyohin
        '
        Me.chkSyohin.AutoSize = True
        Me.chkSyohin.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyohin.Location = New System.Drawing.Point(34, 21)
        Me.chkSyohin.Name = "chkSyohin"
        Me.chkSyohin.Size = New System.Drawing.Size(52, 17)
        Me.chkSyohin.TabIndex = 75
        Me.chkSyohin.Text = "商品"
        Me.chkSyohin.UseVisualStyleBackColor = True
        '
        'chkGenZaiko
        '
        Me.chkGenZaiko.AutoSize = True
        Me.chkGenZaiko.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGenZaiko.Location = New System.Drawing.Point(351, 89)
        Me.chkGenZaiko.Name = "chkGenZaiko"
        Me.chkGenZaiko.Size = New System.Drawing.Size(65, 17)
        Me.chkGenZaiko.TabIndex = 110
        Me.chkGenZaiko.Text = "現在庫"
        Me.chkGenZaiko.UseVisualStyleBackColor = True
        '
        'chkSyoBun1
        '
        Me.chkSyoBun1.AutoSize = True
        Me.chkSyoBun1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyoBun1.Location = New System.Drawing.Point(34, 55)
        Me.chkSyoBun1.Name = "chkSyoBun1"
        Me.chkSyoBun1.Size = New System.Drawing.Size(85, 17)
        Me.chkSyoBun1.TabIndex = 79
        Me.chkSyoBun1.Text = "商品分類1"
        Me.chkSyoBun1.UseVisualStyleBackColor = True
        '
        'chkTankaRireki
        '
        Me.chkTankaRireki.AutoSize = True
        Me.chkTankaRireki.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTankaRireki.Location = New System.Drawing.Point(351, 191)
        Me.chkTankaRireki.Name = "chkTankaRireki"
        Me.chkTankaRireki.Size = New System.Drawing.Size(78, 17)
        Me.chkTankaRireki.TabIndex = 74
        Me.chkTankaRireki.Text = "単価履歴"
        Me.chkTankaRireki.UseVisualStyleBackColor = True
        '
        'chkSyoBun2
        '
        Me.chkSyoBun2.AutoSize = True
        Me.chkSyoBun2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyoBun2.Location = New System.Drawing.Point(34, 89)
        Me.chkSyoBun2.Name = "chkSyoBun2"
        Me.chkSyoBun2.Size = New System.Drawing.Size(85, 17)
        Me.chkSyoBun2.TabIndex = 84
        Me.chkSyoBun2.Text = "商品分類2"
        Me.chkSyoBun2.UseVisualStyleBackColor = True
        '
        'chkSyoBun3
        '
        Me.chkSyoBun3.AutoSize = True
        Me.chkSyoBun3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyoBun3.Location = New System.Drawing.Point(34, 123)
        Me.chkSyoBun3.Name = "chkSyoBun3"
        Me.chkSyoBun3.Size = New System.Drawing.Size(87, 17)
        Me.chkSyoBun3.TabIndex = 89
        Me.chkSyoBun3.Text = "商品分類３"
        Me.chkSyoBun3.UseVisualStyleBackColor = True
        '
        'chkNounyu
        '
        Me.chkNounyu.AutoSize = True
        Me.chkNounyu.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkNounyu.Location = New System.Drawing.Point(351, 123)
        Me.chkNounyu.Name = "chkNounyu"
        Me.chkNounyu.Size = New System.Drawing.Size(65, 17)
        Me.chkNounyu.TabIndex = 88
        Me.chkNounyu.Text = "納入先"
        Me.chkNounyu.UseVisualStyleBackColor = True
        '
        'chkSyoBun4
        '
        Me.chkSyoBun4.AutoSize = True
        Me.chkSyoBun4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyoBun4.Location = New System.Drawing.Point(34, 157)
        Me.chkSyoBun4.Name = "chkSyoBun4"
        Me.chkSyoBun4.Size = New System.Drawing.Size(87, 17)
        Me.chkSyoBun4.TabIndex = 90
        Me.chkSyoBun4.Text = "商品分類４"
        Me.chkSyoBun4.UseVisualStyleBackColor = True
        '
        'chkSyoBun5
        '
        Me.chkSyoBun5.AutoSize = True
        Me.chkSyoBun5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSyoBun5.Location = New System.Drawing.Point(34, 191)
        Me.chkSyoBun5.Name = "chkSyoBun5"
        Me.chkSyoBun5.Size = New System.Drawing.Size(87, 17)
        Me.chkSyoBun5.TabIndex = 91
        Me.chkSyoBun5.Text = "商品分類５"
        Me.chkSyoBun5.UseVisualStyleBackColor = True
        '
        'chkBumon5
        '
        Me.chkBumon5.AutoSize = True
        Me.chkBumon5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBumon5.Location = New System.Drawing.Point(461, 157)
        Me.chkBumon5.Name = "chkBumon5"
        Me.chkBumon5.Size = New System.Drawing.Size(61, 17)
        Me.chkBumon5.TabIndex = 99
        Me.chkBumon5.Text = "部門５"
        Me.chkBumon5.UseVisualStyleBackColor = True
        '
        'chkTantoBun1
        '
        Me.chkTantoBun1.AutoSize = True
        Me.chkTantoBun1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTantoBun1.Location = New System.Drawing.Point(351, 55)
        Me.chkTantoBun1.Name = "chkTantoBun1"
        Me.chkTantoBun1.Size = New System.Drawing.Size(91, 17)
        Me.chkTantoBun1.TabIndex = 87
        Me.chkTantoBun1.Text = "担当者分類"
        Me.chkTantoBun1.UseVisualStyleBackColor = True
        '
        'chkBumon3
        '
        Me.chkBumon3.AutoSize = True
    End Sub

End Class
