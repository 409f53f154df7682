Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    '変更するには、Windows フォーム デザイナーを使用してください。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializePagesGetMasterToHosyu()
        '
        'chkBumon3
        '
        Me.chkBumon3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBumon3.Location = New System.Drawing.Point(461, 89)
        Me.chkBumon3.Name = "chkBumon3"
        Me.chkBumon3.Size = New System.Drawing.Size(61, 17)
        Me.chkBumon3.TabIndex = 100
        Me.chkBumon3.Text = "部門３"
        Me.chkBumon3.UseVisualStyleBackColor = True
        '
        'chkTanto
        '
        Me.chkTanto.AutoSize = True
        Me.chkTanto.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTanto.Location = New System.Drawing.Point(351, 21)
        Me.chkTanto.Name = "chkTanto"
        Me.chkTanto.Size = New System.Drawing.Size(65, 17)
        Me.chkTanto.TabIndex = 80
        Me.chkTanto.Text = "担当者"
        Me.chkTanto.UseVisualStyleBackColor = True
        '
        'chkBumon4
        '
        Me.chkBumon4.AutoSize = True
        Me.chkBumon4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBumon4.Location = New System.Drawing.Point(461, 123)
        Me.chkBumon4.Name = "chkBumon4"
        Me.chkBumon4.Size = New System.Drawing.Size(61, 17)
        Me.chkBumon4.TabIndex = 98
        Me.chkBumon4.Text = "部門４"
        Me.chkBumon4.UseVisualStyleBackColor = True
        '
        'chkTokui
        '
        Me.chkTokui.AutoSize = True
        Me.chkTokui.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokui.Location = New System.Drawing.Point(131, 21)
        Me.chkTokui.Name = "chkTokui"
        Me.chkTokui.Size = New System.Drawing.Size(65, 17)
        Me.chkTokui.TabIndex = 76
        Me.chkTokui.Text = "得意先"
        Me.chkTokui.UseVisualStyleBackColor = True
        '
        'chkTokuiBun1
        '
        Me.chkTokuiBun1.AutoSize = True
        Me.chkTokuiBun1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokuiBun1.Location = New System.Drawing.Point(131, 55)
        Me.chkTokuiBun1.Name = "chkTokuiBun1"
        Me.chkTokuiBun1.Size = New System.Drawing.Size(98, 17)
        Me.chkTokuiBun1.TabIndex = 77
        Me.chkTokuiBun1.Text = "得意先分類1"
        Me.chkTokuiBun1.UseVisualStyleBackColor = True
        '
        'chkTokuiBun2
        '
        Me.chkTokuiBun2.AutoSize = True
        Me.chkTokuiBun2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokuiBun2.Location = New System.Drawing.Point(131, 89)
        Me.chkTokuiBun2.Name = "chkTokuiBun2"
        Me.chkTokuiBun2.Size = New System.Drawing.Size(100, 17)
        Me.chkTokuiBun2.TabIndex = 81
        Me.chkTokuiBun2.Text = "得意先分類２"
        Me.chkTokuiBun2.UseVisualStyleBackColor = True
        '
        'chkShiireBun5
        '
        Me.chkShiireBun5.AutoSize = True
        Me.chkShiireBun5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShiireBun5.Location = New System.Drawing.Point(241, 191)
        Me.chkShiireBun5.Name = "chkShiireBun5"
        Me.chkShiireBun5.Size = New System.Drawing.Size(100, 17)
        Me.chkShiireBun5.TabIndex = 97
        Me.chkShiireBun5.Text = "仕入先分類５"
        Me.chkShiireBun5.UseVisualStyleBackColor = True
        '
        'chkTokuiBun3
        '
        Me.chkTokuiBun3.AutoSize = True
        Me.chkTokuiBun3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokuiBun3.Location = New System.Drawing.Point(131, 123)
        Me.chkTokuiBun3.Name = "chkTokuiBun3"
        Me.chkTokuiBun3.Size = New System.Drawing.Size(100, 17)
        Me.chkTokuiBun3.TabIndex = 92
        Me.chkTokuiBun3.Text = "得意先分類３"
        Me.chkTokuiBun3.UseVisualStyleBackColor = True
        '
        'chkBumon2
        '
        Me.chkBumon2.AutoSize = True
        Me.chkBumon2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBumon2.Location = New System.Drawing.Point(461, 55)
        Me.chkBumon2.Name = "chkBumon2"
        Me.chkBumon2.Size = New System.Drawing.Size(59, 17)
        Me.chkBumon2.TabIndex = 86
        Me.chkBumon2.Text = "部門2"
        Me.chkBumon2.UseVisualStyleBackColor = True
        '
        'chkShiireBun4
        '
        Me.chkShiireBun4.AutoSize = True
        Me.chkShiireBun4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShiireBun4.Location = New System.Drawing.Point(241, 157)
        Me.chkShiireBun4.Name = "chkShiireBun4"
        Me.chkShiireBun4.Size = New System.Drawing.Size(100, 17)
        Me.chkShiireBun4.TabIndex = 96
        Me.chkShiireBun4.Text = "仕入先分類４"
        Me.chkShiireBun4.UseVisualStyleBackColor = True
        '
        'chkBumon1
        '
        Me.chkBumon1.AutoSize = True
        Me.chkBumon1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkBumon1.Location = New System.Drawing.Point(461, 21)
        Me.chkBumon1.Name = "chkBumon1"
        Me.chkBumon1.Size = New System.Drawing.Size(59, 17)
        Me.chkBumon1.TabIndex = 85
        Me.chkBumon1.Text = "部門1"
        Me.chkBumon1.UseVisualStyleBackColor = True
        '
        'chkTokuiBun4
        '
        Me.chkTokuiBun4.AutoSize = True
        Me.chkTokuiBun4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokuiBun4.Location = New System.Drawing.Point(131, 157)
        Me.chkTokuiBun4.Name = "chkTokuiBun4"
        Me.chkTokuiBun4.Size = New System.Drawing.Size(100, 17)
        Me.chkTokuiBun4.TabIndex = 93
        Me.chkTokuiBun4.Text = "得意先分類４"
        Me.chkTokuiBun4.UseVisualStyleBackColor = True
        '
        'chkShiireBun3
        '
        Me.chkShiireBun3.AutoSize = True
        Me.chkShiireBun3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShiireBun3.Location = New System.Drawing.Point(241, 123)
        Me.chkShiireBun3.Name = "chkShiireBun3"
        Me.chkShiireBun3.Size = New System.Drawing.Size(100, 17)
        Me.chkShiireBun3.TabIndex = 95
        Me.chkShiireBun3.Text = "仕入先分類３"
        Me.chkShiireBun3.UseVisualStyleBackColor = True
        '
        'chkTokuiBun5
        '
        Me.chkTokuiBun5.AutoSize = True
        Me.chkTokuiBun5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkTokuiBun5.Location = New System.Drawing.Point(131, 191)
        Me.chkTokuiBun5.Name = "chkTokuiBun5"
        Me.chkTokuiBun5.Size = New System.Drawing.Size(100, 17)
        Me.chkTokuiBun5.TabIndex = 94
        Me.chkTokuiBun5.Text = "得意先分類５"
        Me.chkTokuiBun5.UseVisualStyleBackColor = True
        '
        'chkShiire
        '
        Me.chkShiire.AutoSize = True
        Me.chkShiire.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShiire.Location = New System.Drawing.Point(241, 21)
        Me.chkShiire.Name = "chkShiire"
        Me.chkShiire.Size = New System.Drawing.Size(65, 17)
        Me.chkShiire.TabIndex = 78
        Me.chkShiire.Text = "仕入先"
        Me.chkShiire.UseVisualStyleBackColor = True
        '
        'chkShiireBun1
        '
        Me.chkShiireBun1.AutoSize = True
        Me.chkShiireBun1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShiireBun1.Location = New System.Drawing.Point(241, 55)
        Me.chkShiireBun1.Name = "chkShiireBun1"
        Me.chkShiireBun1.Size = New System.Drawing.Size(98, 17)
        Me.chkShiireBun1.TabIndex = 82
        Me.chkShiireBun1.Text = "仕入先分類1"
        Me.chkShiireBun1.UseVisualStyleBackColor = True
        '
        'chkShiireBun2
        '
        Me.chkShiireBun2.AutoSize = True
        Me.chkShiireBun2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShiireBun2.Location = New System.Drawing.Point(241, 89)
        Me.chkShiireBun2.Name = "chkShiireBun2"
        Me.chkShiireBun2.Size = New System.Drawing.Size(100, 17)
        Me.chkShiireBun2.TabIndex = 83
        Me.chkShiireBun2.Text = "仕入先分類２"
        Me.chkShiireBun2.UseVisualStyleBackColor = True
        '
        'pageMasterList
        '
        Me.pageMasterList.Controls.Add(Me.GroupBox9)
        Me.pageMasterList.Controls.Add(Me.GroupBox8)
        Me.pageMasterList.Controls.Add(Me.GroupBox7)
        Me.pageMasterList.Location = New System.Drawing.Point(4, 22)
        Me.pageMasterList.Name = "pageMasterList"
        Me.pageMasterList.Padding = New System.Windows.Forms.Padding(3)
        Me.pageMasterList.Size = New System.Drawing.Size(557, 406)
        Me.pageMasterList.TabIndex = 11
        Me.pageMasterList.Text = "マスタ表示設定"
        Me.pageMasterList.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Location = New System.Drawing.Point(20, 308)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(502, 64)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "仕入先マスタ"
        Me.GroupBox9.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(20, 238)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(502, 64)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "得意先マスタ"
        Me.GroupBox8.Visible = False
        '
        'pageAcquisitionLimit
        '
        Me.pageAcquisitionLimit.Controls.Add(Me.pnlTokuiLimited)
        Me.pageAcquisitionLimit.Controls.Add(Me.chkGetTokuiMst)
        Me.pageAcquisitionLimit.Controls.Add(Me.chkGetSyoMst)
        Me.pageAcquisitionLimit.Controls.Add(Me.pnlSyoLimited)
        Me.pageAcquisitionLimit.Location = New System.Drawing.Point(4, 22)
        Me.pageAcquisitionLimit.Name = "pageAcquisitionLimit"
        Me.pageAcquisitionLimit.Padding = New System.Windows.Forms.Padding(3)
        Me.pageAcquisitionLimit.Size = New System.Drawing.Size(557, 406)
        Me.pageAcquisitionLimit.TabIndex = 7
        Me.pageAcquisitionLimit.Text = "取得制限"
        Me.pageAcquisitionLimit.UseVisualStyleBackColor = True
        '
        'pnlTokuiLimited
        '
        Me.pnlTokuiLimited.Controls.Add(Me.pnlLimit5)
        Me.pnlTokuiLimited.Controls.Add(Me.pnlLimit4)
        Me.pnlTokuiLimited.Controls.Add(Me.rbtnTokuiRegex)
        Me.pnlTokuiLimited.Controls.Add(Me.pnlLimit6)
        Me.pnlTokuiLimited.Controls.Add(Me.Label45)
        Me.pnlTokuiLimited.Controls.Add(Me.rbtnTokuiCode)
        Me.pnlTokuiLimited.Controls.Add(Me.rbtnTokuiKoumoku)
        Me.pnlTokuiLimited.Location = New System.Drawing.Point(13, 199)
        Me.pnlTokuiLimited.Name = "pnlTokuiLimited"
        Me.pnlTokuiLimited.Size = New System.Drawing.Size(541, 107)
        Me.pnlTokuiLimited.TabIndex = 135
        '
        'pnlLimit5
        '
        Me.pnlLimit5.Controls.Add(Me.txtLimitedTokuiCode)
        Me.pnlLimit5.Location = New System.Drawing.Point(93, 39)
        Me.pnlLimit5.Name = "pnlLimit5"
        Me.pnlLimit5.Size = New System.Drawing.Size(445, 29)
        Me.pnlLimit5.TabIndex = 150
        '
        'pnlLimit4
        '
        Me.pnlLimit4.Controls.Add(Me.txtChkTokui)
        Me.pnlLimit4.Controls.Add(Me.cmbGetTokuiMst1)
        Me.pnlLimit4.Controls.Add(Me.cmbTokuiKoumoku)
        Me.pnlLimit4.Controls.Add(Me.cmbGetTokuiMst2)
        Me.pnlLimit4.Location = New System.Drawing.Point(93, 7)
        Me.pnlLimit4.Name = "pnlLimit4"
        Me.pnlLimit4.Size = New System.Drawing.Size(445, 29)
        Me.pnlLimit4.TabIndex = 152
        '
        'rbtnTokuiRegex
        '
        Me.rbtnTokuiRegex.AutoSize = True
        Me.rbtnTokuiRegex.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnTokuiRegex.Location = New System.Drawing.Point(10, 77)
        Me.rbtnTokuiRegex.Name = "rbtnTokuiRegex"
        Me.rbtnTokuiRegex.Size = New System.Drawing.Size(77, 17)
        Me.rbtnTokuiRegex.TabIndex = 135
        Me.rbtnTokuiRegex.Text = "正規表現"
        Me.rbtnTokuiRegex.UseVisualStyleBackColor = True
        Me.rbtnTokuiRegex.Visible = False
        '
        'pnlLimit6
        '
        Me.pnlLimit6.Controls.Add(Me.txtLimitedTokuiRegex)
        Me.pnlLimit6.Controls.Add(Me.cmbRegexTokui)
        Me.pnlLimit6.Controls.Add(Me.cmbRegexTokuiMst)
        Me.pnlLimit6.Location = New System.Drawing.Point(93, 71)
        Me.pnlLimit6.Name = "pnlLimit6"
        Me.pnlLimit6.Size = New System.Drawing.Size(445, 29)
        Me.pnlLimit6.TabIndex = 151
        Me.pnlLimit6.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(217, 15)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(0, 13)
        Me.Label45.TabIndex = 137
        '
        'rbtnTokuiCode
        '
        Me.rbtnTokuiCode.AutoSize = True
        Me.rbtnTokuiCode.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnTokuiCode.Location = New System.Drawing.Point(10, 45)
        Me.rbtnTokuiCode.Name = "rbtnTokuiCode"
        Me.rbtnTokuiCode.Size = New System.Drawing.Size(54, 17)
        Me.rbtnTokuiCode.TabIndex = 135
        Me.rbtnTokuiCode.Text = "コード"
        Me.rbtnTokuiCode.UseVisualStyleBackColor = True
        '
        'rbtnTokuiKoumoku
        '
        Me.rbtnTokuiKoumoku.AutoSize = True
        Me.rbtnTokuiKoumoku.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnTokuiKoumoku.Location = New System.Drawing.Point(10, 13)
        Me.rbtnTokuiKoumoku.Name = "rbtnTokuiKoumoku"
        Me.rbtnTokuiKoumoku.Size = New System.Drawing.Size(60, 17)
        Me.rbtnTokuiKoumoku.TabIndex = 134
        Me.rbtnTokuiKoumoku.Text = "名　称"
        Me.rbtnTokuiKoumoku.UseVisualStyleBackColor = True
        '
        'chkGetTokuiMst
        '
        Me.chkGetTokuiMst.AutoSize = True
        Me.chkGetTokuiMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGetTokuiMst.Location = New System.Drawing.Point(21, 176)
        Me.chkGetTokuiMst.Name = "chkGetTokuiMst"
        Me.chkGetTokuiMst.Size = New System.Drawing.Size(94, 17)
        Me.chkGetTokuiMst.TabIndex = 147
        Me.chkGetTokuiMst.Text = "得意先マスタ"
        Me.chkGetTokuiMst.UseVisualStyleBackColor = True
        '
        'chkGetSyoMst
        '
        Me.chkGetSyoMst.AutoSize = True
        Me.chkGetSyoMst.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkGetSyoMst.Location = New System.Drawing.Point(21, 14)
        Me.chkGetSyoMst.Name = "chkGetSyoMst"
        Me.chkGetSyoMst.Size = New System.Drawing.Size(81, 17)
        Me.chkGetSyoMst.TabIndex = 142
        Me.chkGetSyoMst.Text = "商品マスタ"
        Me.chkGetSyoMst.UseVisualStyleBackColor = True
        '
        'pnlSyoLimited
        '
        Me.pnlSyoLimited.Controls.Add(Me.pnlLimit1)
        Me.pnlSyoLimited.Controls.Add(Me.pnlLimit3)
        Me.pnlSyoLimited.Controls.Add(Me.pnlLimit2)
        Me.pnlSyoLimited.Controls.Add(Me.Label38)
        Me.pnlSyoLimited.Controls.Add(Me.rbtnSyoKoumoku)
        Me.pnlSyoLimited.Controls.Add(Me.rbtnSyoRegex)
        Me.pnlSyoLimited.Controls.Add(Me.rbtnSyoCode)
        Me.pnlSyoLimited.Location = New System.Drawing.Point(13, 37)
        Me.pnlSyoLimited.Name = "pnlSyoLimited"
        Me.pnlSyoLimited.Size = New System.Drawing.Size(541, 106)
        Me.pnlSyoLimited.TabIndex = 134
        '
        'pnlLimit1
        '
        Me.pnlLimit1.Controls.Add(Me.txtChkSyohin)
        Me.pnlLimit1.Controls.Add(Me.cmbGetSyoMst1)
        Me.pnlLimit1.Controls.Add(Me.cmbGetSyoMst2)
        Me.pnlLimit1.Controls.Add(Me.cmbSyoKoumoku)
        Me.pnlLimit1.Location = New System.Drawing.Point(93, 7)
        Me.pnlLimit1.Name = "pnlLimit1"
        Me.pnlLimit1.Size = New System.Drawing.Size(445, 29)
        Me.pnlLimit1.TabIndex = 148
        '
        'pnlLimit3
        '
        Me.pnlLimit3.Controls.Add(Me.txtLimitedSyoRegex)
        Me.pnlLimit3.Controls.Add(Me.cmbRegexSyoMst)
        Me.pnlLimit3.Controls.Add(Me.cmbRegexSyo)
        Me.pnlLimit3.Location = New System.Drawing.Point(93, 71)
        Me.pnlLimit3.Name = "pnlLimit3"
        Me.pnlLimit3.Size = New System.Drawing.Size(445, 29)
        Me.pnlLimit3.TabIndex = 150
        Me.pnlLimit3.Visible = False
        '
        'pnlLimit2
        '
        Me.pnlLimit2.Controls.Add(Me.txtLimitedSyoCode)
        Me.pnlLimit2.Location = New System.Drawing.Point(93, 39)
        Me.pnlLimit2.Name = "pnlLimit2"
        Me.pnlLimit2.Size = New System.Drawing.Size(445, 29)
        Me.pnlLimit2.TabIndex = 149
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(228, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(0, 13)
        Me.Label38.TabIndex = 137
        '
        'rbtnSyoKoumoku
        '
        Me.rbtnSyoKoumoku.AutoSize = True
        Me.rbtnSyoKoumoku.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnSyoKoumoku.Location = New System.Drawing.Point(10, 13)
        Me.rbtnSyoKoumoku.Name = "rbtnSyoKoumoku"
        Me.rbtnSyoKoumoku.Size = New System.Drawing.Size(60, 17)
        Me.rbtnSyoKoumoku.TabIndex = 134
        Me.rbtnSyoKoumoku.Text = "名　称"
        Me.rbtnSyoKoumoku.UseVisualStyleBackColor = True
        '
        'rbtnSyoRegex
        '
        Me.rbtnSyoRegex.AutoSize = True
        Me.rbtnSyoRegex.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnSyoRegex.Location = New System.Drawing.Point(10, 77)
        Me.rbtnSyoRegex.Name = "rbtnSyoRegex"
        Me.rbtnSyoRegex.Size = New System.Drawing.Size(77, 17)
        Me.rbtnSyoRegex.TabIndex = 135
        Me.rbtnSyoRegex.Text = "正規表現"
        Me.rbtnSyoRegex.UseVisualStyleBackColor = True
        Me.rbtnSyoRegex.Visible = False
        '
        'rbtnSyoCode
        '
        Me.rbtnSyoCode.AutoSize = True
        Me.rbtnSyoCode.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnSyoCode.Location = New System.Drawing.Point(10, 45)
        Me.rbtnSyoCode.Name = "rbtnSyoCode"
        Me.rbtnSyoCode.Size = New System.Drawing.Size(54, 17)
        Me.rbtnSyoCode.TabIndex = 135
        Me.rbtnSyoCode.Text = "コード"
        Me.rbtnSyoCode.UseVisualStyleBackColor = True
        '
        'pageRegiHb1
        '
        Me.pageRegiHb1.Controls.Add(Me.numDecimalDigit)
        Me.pageRegiHb1.Controls.Add(Me.Label53)
        Me.pageRegiHb1.Controls.Add(Me.Label42)
        Me.pageRegiHb1.Controls.Add(Me.Label30)
        Me.pageRegiHb1.Controls.Add(Me.Label28)
        Me.pageRegiHb1.Controls.Add(Me.Label27)
        Me.pageRegiHb1.Controls.Add(Me.Label26)
        Me.pageRegiHb1.Controls.Add(Me.Label19)
        Me.pageRegiHb1.Controls.Add(Me.Label18)
        Me.pageRegiHb1.Controls.Add(Me.Label29)
        Me.pageRegiHb1.Controls.Add(Me.Label51)
        Me.pageRegiHb1.Controls.Add(Me.Label50)
        Me.pageRegiHb1.Controls.Add(Me.Label17)
        Me.pageRegiHb1.Controls.Add(Me.Label47)
        Me.pageRegiHb1.Controls.Add(Me.Label46)
        Me.pageRegiHb1.Controls.Add(Me.Label16)
        Me.pageRegiHb1.Controls.Add(Me.Label15)
        Me.pageRegiHb1.Controls.Add(Me.Label14)
        Me.pageRegiHb1.Controls.Add(Me.Label41)
        Me.pageRegiHb1.Controls.Add(Me.Label49)
        Me.pageRegiHb1.Controls.Add(Me.Label48)
        Me.pageRegiHb1.Controls.Add(Me.Label56)
        Me.pageRegiHb1.Controls.Add(Me.Label54)
        Me.pageRegiHb1.Controls.Add(Me.Label55)
        Me.pageRegiHb1.Controls.Add(Me.Label24)
        Me.pageRegiHb1.Controls.Add(Me.Label43)
        Me.pageRegiHb1.Controls.Add(Me.Label44)
        Me.pageRegiHb1.Controls.Add(Me.Label12)
        Me.pageRegiHb1.Controls.Add(Me.Label11)
        Me.pageRegiHb1.Controls.Add(Me.txtHbPassword)
        Me.pageRegiHb1.Controls.Add(Me.cmbStartupSelectData)
        Me.pageRegiHb1.Controls.Add(Me.cmbTransaction)
        Me.pageRegiHb1.Controls.Add(Me.cmbHasuKbn)
        Me.pageRegiHb1.Controls.Add(Me.cmbGetMaster)
        Me.pageRegiHb1.Controls.Add(Me.cmbGetUriage)
        Me.pageRegiHb1.Controls.Add(Me.cmbMultiplier)
        Me.pageRegiHb1.Controls.Add(Me.cmbSendSuryo)
        Me.pageRegiHb1.Controls.Add(Me.cmbGetZaikoSouko)
        Me.pageRegiHb1.Controls.Add(Me.cmbTokuiCodeRep)
        Me.pageRegiHb1.Controls.Add(Me.cmbShiireCodeRep)
        Me.pageRegiHb1.Controls.Add(Me.cmbBumonCodeAdd)
        Me.pageRegiHb1.Controls.Add(Me.cmbSoukoCodeAdd)
        Me.pageRegiHb1.Controls.Add(Me.cmbSyoCodeRep)
        Me.pageRegiHb1.Controls.Add(Me.cmbUseTankZero)
        Me.pageRegiHb1.Controls.Add(Me.cmbUseTank)
        Me.pageRegiHb1.Controls.Add(Me.cmbRegiKana)
        Me.pageRegiHb1.Controls.Add(Me.cmbAppType)
        Me.pageRegiHb1.Controls.Add(Me.cmbRegiActualDate)
        Me.pageRegiHb1.Controls.Add(Me.cmbRegiNo)
        Me.pageRegiHb1.Controls.Add(Me.cmbHbLogin)
        Me.pageRegiHb1.Controls.Add(Me.cmbNyukin)
        Me.pageRegiHb1.Controls.Add(Me.cmbRegiReceiptNo)
        Me.pageRegiHb1.Controls.Add(Me.cmbRegiSysDate)
        Me.pageRegiHb1.Controls.Add(Me.txtHbUserName)
        Me.pageRegiHb1.Controls.Add(Me.txtRegiUriBumon)
        Me.pageRegiHb1.Controls.Add(Me.txtRegiUriTokui)
        Me.pageRegiHb1.Location = New System.Drawing.Point(4, 22)
        Me.pageRegiHb1.Name = "pageRegiHb1"
        Me.pageRegiHb1.Padding = New System.Windows.Forms.Padding(3)
        Me.pageRegiHb1.Size = New System.Drawing.Size(557, 406)
        Me.pageRegiHb1.TabIndex = 8
        Me.pageRegiHb1.Text = "レジ/大臣連動①"
        Me.pageRegiHb1.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.Location = New System.Drawing.Point(290, 345)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(103, 13)
        Me.Label53.TabIndex = 60
        Me.Label53.Text = "起動時データ選択"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(290, 372)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(93, 13)
        Me.Label42.TabIndex = 60
        Me.Label42.Text = "大臣ﾄﾗﾝｻﾞｸｼｮﾝ"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(290, 107)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 13)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "マスタ転送方法"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(290, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "売上取得方法"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(290, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(85, 13)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "数量乗数項目"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(42, 372)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(93, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "レジ売上得意先"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(290, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "数量送信項目"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(42, 345)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "在庫取得倉庫"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.Location = New System.Drawing.Point(42, 319)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "転送部門コード"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(42, 293)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(90, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "部門データ付加"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(42, 266)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "倉庫データ付加"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.Location = New System.Drawing.Point(42, 239)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(101, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "得意先コード置換"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(42, 212)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(101, 13)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "仕入先コード置換"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(42, 185)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "商品コード置換"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(42, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "使用単価が０"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(42, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "使用単価"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(42, 26)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "動作タイプ"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(289, 239)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(137, 13)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "未登録商品単価小数桁"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(289, 185)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(80, 13)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "レジ番号付加"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(323, 319)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(58, 13)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "パスワード"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(323, 293)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(64, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "ユーザー名"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.Location = New System.Drawing.Point(290, 266)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(97, 13)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "大臣ログイン方法"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(290, 212)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "掛入金ﾃﾞｰﾀ作成"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(42, 80)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(80, 13)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "レジ売上時刻"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(290, 159)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(80, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "レジ伝票番号"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(42, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "レジフリガナ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(42, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "レジ開設時刻"
        '
        'pageRegiHb2
        '
        Me.pageRegiHb2.Controls.Add(Me.cmbCredit)
        Me.pageRegiHb2.Controls.Add(Me.Label20)
        Me.pageRegiHb2.Controls.Add(Me.GroupBox4)
        Me.pageRegiHb2.Controls.Add(Me.gboxMeisyo)
        Me.pageRegiHb2.Location = New System.Drawing.Point(4, 22)
        Me.pageRegiHb2.Name = "pageRegiHb2"
        Me.pageRegiHb2.Padding = New System.Windows.Forms.Padding(3)
        Me.pageRegiHb2.Size = New System.Drawing.Size(557, 406)
        Me.pageRegiHb2.TabIndex = 9
        Me.pageRegiHb2.Text = "レジ/大臣連動②"
        Me.pageRegiHb2.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(33, 26)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 62
        Me.Label20.Text = "現金外項目"
        '
        'gboxMeisyo
        '
        Me.gboxMeisyo.Controls.Add(Me.lbl18)
        Me.gboxMeisyo.Controls.Add(Me.txtEMoneyNm)
        Me.gboxMeisyo.Controls.Add(Me.lbl17)
        Me.gboxMeisyo.Controls.Add(Me.txtCouponNm)
        Me.gboxMeisyo.Controls.Add(Me.lbl16)
        Me.gboxMeisyo.Controls.Add(Me.txtSyohinkenNm)
        Me.gboxMeisyo.Controls.Add(Me.lbl15)
        Me.gboxMeisyo.Controls.Add(Me.txtCreditNm)
        Me.gboxMeisyo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gboxMeisyo.Location = New System.Drawing.Point(36, 49)
        Me.gboxMeisyo.Name = "gboxMeisyo"
        Me.gboxMeisyo.Size = New System.Drawing.Size(221, 121)
        Me.gboxMeisyo.TabIndex = 60
        Me.gboxMeisyo.TabStop = False
        Me.gboxMeisyo.Text = "送信名称"
        '
        'lbl18
        '
        Me.lbl18.AutoSize = True
        Me.lbl18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl18.Location = New System.Drawing.Point(14, 95)
        Me.lbl18.Name = "lbl18"
        Me.lbl18.Size = New System.Drawing.Size(65, 13)
        Me.lbl18.TabIndex = 61
        Me.lbl18.Text = "電子マネー"
        '
        'lbl17
        '
        Me.lbl17.AutoSize = True
        Me.lbl17.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl17.Location = New System.Drawing.Point(14, 70)
        Me.lbl17.Name = "lbl17"
        Me.lbl17.Size = New System.Drawing.Size(48, 13)
        Me.lbl17.TabIndex = 59
        Me.lbl17.Text = "クーポン"
        '
        'lbl16
        '
        Me.lbl16.AutoSize = True
        Me.lbl16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl16.Location = New System.Drawing.Point(14, 45)
        Me.lbl16.Name = "lbl16"
        Me.lbl16.Size = New System.Drawing.Size(46, 13)
        Me.lbl16.TabIndex = 57
        Me.lbl16.Text = "商品券"
        '
        'lbl15
        '
        Me.lbl15.AutoSize = True
        Me.lbl15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl15.Location = New System.Drawing.Point(14, 20)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(54, 13)
        Me.lbl15.TabIndex = 55
        Me.lbl15.Text = "クレジット"
        '
        'pageOther
        '
        Me.pageOther.Controls.Add(Me.gBoxObterex)
        Me.pageOther.Location = New System.Drawing.Point(4, 22)
        Me.pageOther.Name = "pageOther"
        Me.pageOther.Padding = New System.Windows.Forms.Padding(3)
        Me.pageOther.Size = New System.Drawing.Size(557, 406)
        Me.pageOther.TabIndex = 10
        Me.pageOther.Text = "その他"
        Me.pageOther.UseVisualStyleBackColor = True
        '
        'gBoxObterex
        '
        Me.gBoxObterex.Controls.Add(Me.cmbHbSendTanka)
        Me.gBoxObterex.Controls.Add(Me.Label60)
        Me.gBoxObterex.Controls.Add(Me.cmbTanka0Mei)
        Me.gBoxObterex.Controls.Add(Me.Label59)
        Me.gBoxObterex.Controls.Add(Me.Label68)
        Me.gBoxObterex.Controls.Add(Me.Label67)
        Me.gBoxObterex.Controls.Add(Me.Label66)
        Me.gBoxObterex.Controls.Add(Me.Label58)
        Me.gBoxObterex.Controls.Add(Me.txtItakuFooter1)
        Me.gBoxObterex.Controls.Add(Me.txtItakuHeader2)
        Me.gBoxObterex.Controls.Add(Me.txtItakuHeader1)
        Me.gBoxObterex.Controls.Add(Me.txtItakuTitle)
        Me.gBoxObterex.Location = New System.Drawing.Point(21, 19)
        Me.gBoxObterex.Name = "gBoxObterex"
        Me.gBoxObterex.Size = New System.Drawing.Size(514, 198)
        Me.gBoxObterex.TabIndex = 2
        Me.gBoxObterex.TabStop = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(17, 160)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(77, 12)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = "送信単価項目"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(17, 133)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(83, 12)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = "委託単価0更新"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(17, 107)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(104, 12)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "委託納品書フッター1"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(17, 81)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(107, 12)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "委託納品書ヘッダー2"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(17, 55)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(107, 12)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "委託納品書ヘッダー1"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(17, 29)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(100, 12)
        Me.Label58.TabIndex = 1
        Me.Label58.Text = "委託納品書タイトル"
        '
        'pageHosyu
        '
        Me.pageHosyu.Controls.Add(Me.GroupBox10)
        Me.pageHosyu.Controls.Add(Me.btnDelConfig)
        Me.pageHosyu.Controls.Add(Me.btnConfigBackup)
        Me.pageHosyu.Controls.Add(Me.Label77)
        Me.pageHosyu.Controls.Add(Me.btnDbBackup)
        Me.pageHosyu.Controls.Add(Me.Label76)
        Me.pageHosyu.Controls.Add(Me.btnDbOptimize)
        Me.pageHosyu.Controls.Add(Me.Label75)
        Me.pageHosyu.Controls.Add(Me.btnDbEdit)
        Me.pageHosyu.Controls.Add(Me.Label73)
        Me.pageHosyu.Controls.Add(Me.btnDelData)
        Me.pageHosyu.Controls.Add(Me.Label72)
        Me.pageHosyu.Controls.Add(Me.btnLinkedTable)
        Me.pageHosyu.Controls.Add(Me.Label71)
        Me.pageHosyu.Controls.Add(Me.btnHbOddsKill)
        Me.pageHosyu.Controls.Add(Me.Label70)
        Me.pageHosyu.Location = New System.Drawing.Point(4, 22)
        Me.pageHosyu.Name = "pageHosyu"
        Me.pageHosyu.Padding = New System.Windows.Forms.Padding(3)
        Me.pageHosyu.Size = New System.Drawing.Size(557, 406)
        Me.pageHosyu.TabIndex = 12
        Me.pageHosyu.Text = "保守"
        Me.pageHosyu.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rbtnConfig6)
        Me.GroupBox10.Controls.Add(Me.rbtnConfig5)
        Me.GroupBox10.Controls.Add(Me.rbtnConfig4)
        Me.GroupBox10.Controls.Add(Me.rbtnConfig3)
        Me.GroupBox10.Controls.Add(Me.rbtnConfig2)
        Me.GroupBox10.Controls.Add(Me.rbtnConfig1)
        Me.GroupBox10.Location = New System.Drawing.Point(21, 226)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(138, 153)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "設定ファイル初期化"
        '
        'rbtnConfig6
        '
        Me.rbtnConfig6.AutoSize = True
        Me.rbtnConfig6.Location = New System.Drawing.Point(9, 128)
        Me.rbtnConfig6.Name = "rbtnConfig6"
        Me.rbtnConfig6.Size = New System.Drawing.Size(83, 16)
        Me.rbtnConfig6.TabIndex = 0
        Me.rbtnConfig6.TabStop = True
        Me.rbtnConfig6.Text = "ログイン情報"
        Me.rbtnConfig6.UseVisualStyleBackColor = True
        '
        'rbtnConfig5
        '
        Me.rbtnConfig5.AutoSize = True
        Me.rbtnConfig5.Location = New System.Drawing.Point(9, 106)
        Me.rbtnConfig5.Name = "rbtnConfig5"
        Me.rbtnConfig5.Size = New System.Drawing.Size(73, 16)
        Me.rbtnConfig5.TabIndex = 0
        Me.rbtnConfig5.TabStop = True
        Me.rbtnConfig5.Text = "マスタ情報"
        Me.rbtnConfig5.UseVisualStyleBackColor = True
        '
        'rbtnConfig4
        '
        Me.rbtnConfig4.AutoSize = True
        Me.rbtnConfig4.Location = New System.Drawing.Point(9, 84)
        Me.rbtnConfig4.Name = "rbtnConfig4"
        Me.rbtnConfig4.Size = New System.Drawing.Size(99, 16)
        Me.rbtnConfig4.TabIndex = 0
        Me.rbtnConfig4.TabStop = True
        Me.rbtnConfig4.Text = "会社データ情報"
        Me.rbtnConfig4.UseVisualStyleBackColor = True
        '
        'rbtnConfig3
        '
        Me.rbtnConfig3.AutoSize = True
        Me.rbtnConfig3.Location = New System.Drawing.Point(9, 62)
        Me.rbtnConfig3.Name = "rbtnConfig3"
        Me.rbtnConfig3.Size = New System.Drawing.Size(95, 16)
        Me.rbtnConfig3.TabIndex = 0
        Me.rbtnConfig3.TabStop = True
        Me.rbtnConfig3.Text = "販売大臣連携"
        Me.rbtnConfig3.UseVisualStyleBackColor = True
        '
        'rbtnConfig2
        '
        Me.rbtnConfig2.AutoSize = True
        Me.rbtnConfig2.Location = New System.Drawing.Point(9, 40)
        Me.rbtnConfig2.Name = "rbtnConfig2"
        Me.rbtnConfig2.Size = New System.Drawing.Size(92, 16)
        Me.rbtnConfig2.TabIndex = 0
        Me.rbtnConfig2.TabStop = True
        Me.rbtnConfig2.Text = "バージョン情報"
        Me.rbtnConfig2.UseVisualStyleBackColor = True
        '
        'rbtnConfig1
        '
        Me.rbtnConfig1.AutoSize = True
        Me.rbtnConfig1.Location = New System.Drawing.Point(9, 18)
        Me.rbtnConfig1.Name = "rbtnConfig1"
        Me.rbtnConfig1.Size = New System.Drawing.Size(92, 16)
        Me.rbtnConfig1.TabIndex = 0

    End Sub
End Class
