<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalender
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalender))
        Me.TableLayoutPanelEx2 = New Global.HViceMinister.TableLayoutPanelEx()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.tblLayoutPanel = New Global.HViceMinister.TableLayoutPanelEx()
        Me.AllSelectButton = New Global.HViceMinister.ResizeFontButton()
        Me.DayOfWeekButton6 = New Global.HViceMinister.ResizeFontButton()
        Me.DayOfWeekButton5 = New Global.HViceMinister.ResizeFontButton()
        Me.DayOfWeekButton3 = New Global.HViceMinister.ResizeFontButton()
        Me.WeekButton1 = New Global.HViceMinister.ResizeFontButton()
        Me.WeekButton2 = New Global.HViceMinister.ResizeFontButton()
        Me.WeekButton3 = New Global.HViceMinister.ResizeFontButton()
        Me.WeekButton4 = New Global.HViceMinister.ResizeFontButton()
        Me.DayOfWeekButton1 = New Global.HViceMinister.ResizeFontButton()
        Me.DayOfWeekButton2 = New Global.HViceMinister.ResizeFontButton()
        Me.DayOfWeekButton4 = New Global.HViceMinister.ResizeFontButton()
        Me.WeekButton5 = New Global.HViceMinister.ResizeFontButton()
        Me.WeekButton6 = New Global.HViceMinister.ResizeFontButton()
        Me.DateButton1 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton2 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton3 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton4 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton5 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton6 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton7 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton8 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton9 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton10 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton11 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton12 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton13 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton14 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton15 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton16 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton17 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton18 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton19 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton20 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton21 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton22 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton23 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton24 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton25 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton26 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton27 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton28 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton29 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton30 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton31 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton32 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton33 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton34 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton35 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton36 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DateButton37 = New Global.HViceMinister.ResizeFontCheckbox()
        Me.DayOfWeekButton7 = New Global.HViceMinister.ResizeFontButton()
        Me.TableLayoutPanelEx1 = New Global.HViceMinister.TableLayoutPanelEx()
        Me.PrevMonthButton = New Global.HViceMinister.ResizeFontButton()
        Me.NextMonthButton = New Global.HViceMinister.ResizeFontButton()
        Me.NextYearButton = New Global.HViceMinister.ResizeFontButton()
        Me.PrevYearButton = New Global.HViceMinister.ResizeFontButton()
        Me.lblMonthView = New Global.HViceMinister.GradationLabel()
        Me.TableLayoutPanelEx2.SuspendLayout()
        Me.tblLayoutPanel.SuspendLayout()
        Me.TableLayoutPanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelEx2
        '
        Me.TableLayoutPanelEx2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelEx2.ColumnCount = 2
        Me.TableLayoutPanelEx2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEx2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEx2.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanelEx2.Controls.Add(Me.btnClear, 0, 0)
        Me.TableLayoutPanelEx2.FocusedBackColor = System.Drawing.Color.Empty
        Me.TableLayoutPanelEx2.Location = New System.Drawing.Point(340, 317)
        Me.TableLayoutPanelEx2.Name = "TableLayoutPanelEx2"
        Me.TableLayoutPanelEx2.RowCount = 1
        Me.TableLayoutPanelEx2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelEx2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelEx2.Size = New System.Drawing.Size(166, 29)
        Me.TableLayoutPanelEx2.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Location = New System.Drawing.Point(86, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(77, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "閉じる(&E)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear.Location = New System.Drawing.Point(3, 3)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(77, 23)
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "クリア(&C)"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'tblLayoutPanel
        '
        Me.tblLayoutPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.tblLayoutPanel.ColumnCount = 10
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.6!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.3!))
        Me.tblLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tblLayoutPanel.Controls.Add(Me.AllSelectButton, 0, 0)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton6, 7, 0)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton5, 6, 0)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton3, 4, 0)
        Me.tblLayoutPanel.Controls.Add(Me.WeekButton1, 0, 2)
        Me.tblLayoutPanel.Controls.Add(Me.WeekButton2, 0, 3)
        Me.tblLayoutPanel.Controls.Add(Me.WeekButton3, 0, 4)
        Me.tblLayoutPanel.Controls.Add(Me.WeekButton4, 0, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton1, 2, 0)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton2, 3, 0)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton4, 5, 0)
        Me.tblLayoutPanel.Controls.Add(Me.WeekButton5, 0, 6)
        Me.tblLayoutPanel.Controls.Add(Me.WeekButton6, 0, 7)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton1, 2, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton2, 3, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton3, 4, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton4, 5, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton5, 6, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton6, 7, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton7, 8, 2)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton8, 2, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton9, 3, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton10, 4, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton11, 5, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton12, 6, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton13, 7, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton14, 8, 3)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton15, 2, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton16, 3, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton17, 4, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton18, 5, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton19, 6, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton20, 7, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton21, 8, 4)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton22, 2, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton23, 3, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton24, 4, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton25, 5, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton26, 6, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton27, 7, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton28, 8, 5)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton29, 2, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton30, 3, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton31, 4, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton32, 5, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton33, 6, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton34, 7, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton35, 8, 6)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton36, 2, 7)
        Me.tblLayoutPanel.Controls.Add(Me.DateButton37, 3, 7)
        Me.tblLayoutPanel.Controls.Add(Me.DayOfWeekButton7, 8, 0)
        Me.tblLayoutPanel.FocusedBackColor = System.Drawing.Color.Empty
        Me.tblLayoutPanel.Location = New System.Drawing.Point(18, 74)
        Me.tblLayoutPanel.Name = "tblLayoutPanel"
        Me.tblLayoutPanel.RowCount = 9
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 2.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tblLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblLayoutPanel.Size = New System.Drawing.Size(488, 236)
        Me.tblLayoutPanel.TabIndex = 0
        '
        'AllSelectButton
        '
        Me.AllSelectButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AllSelectButton.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.AllSelectButton.Location = New System.Drawing.Point(0, 0)
        Me.AllSelectButton.Margin = New System.Windows.Forms.Padding(0)
        Me.AllSelectButton.Name = "AllSelectButton"
        Me.AllSelectButton.Size = New System.Drawing.Size(60, 33)
        Me.AllSelectButton.TabIndex = 49
        Me.AllSelectButton.Text = "全"
        Me.AllSelectButton.UseVisualStyleBackColor = True
        '
        'DayOfWeekButton6
        '
        Me.DayOfWeekButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton6.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton6.ForeColor = System.Drawing.Color.Black
        Me.DayOfWeekButton6.Location = New System.Drawing.Point(367, 0)
        Me.DayOfWeekButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton6.Name = "DayOfWeekButton6"
        Me.DayOfWeekButton6.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton6.TabIndex = 10
        Me.DayOfWeekButton6.Tag = "5"
        Me.DayOfWeekButton6.Text = "金"
        Me.DayOfWeekButton6.UseVisualStyleBackColor = True
        '
        'DayOfWeekButton5
        '
        Me.DayOfWeekButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton5.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton5.Location = New System.Drawing.Point(307, 0)
        Me.DayOfWeekButton5.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton5.Name = "DayOfWeekButton5"
        Me.DayOfWeekButton5.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton5.TabIndex = 10
        Me.DayOfWeekButton5.Tag = "4"
        Me.DayOfWeekButton5.Text = "木"
        Me.DayOfWeekButton5.UseVisualStyleBackColor = True
        '
        'DayOfWeekButton3
        '
        Me.DayOfWeekButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton3.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton3.Location = New System.Drawing.Point(187, 0)
        Me.DayOfWeekButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton3.Name = "DayOfWeekButton3"
        Me.DayOfWeekButton3.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton3.TabIndex = 10
        Me.DayOfWeekButton3.Tag = "2"
        Me.DayOfWeekButton3.Text = "火"
        Me.DayOfWeekButton3.UseVisualStyleBackColor = True
        '
        'WeekButton1
        '
        Me.WeekButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 17.325!, System.Drawing.FontStyle.Bold)
        Me.WeekButton1.Location = New System.Drawing.Point(0, 37)
        Me.WeekButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.WeekButton1.Name = "WeekButton1"
        Me.WeekButton1.Size = New System.Drawing.Size(60, 33)
        Me.WeekButton1.TabIndex = 3
        Me.WeekButton1.Tag = "0"
        Me.WeekButton1.Text = "1週"
        Me.WeekButton1.UseVisualStyleBackColor = True
        '
        'WeekButton2
        '
        Me.WeekButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekButton2.Font = New System.Drawing.Font("ＭＳ ゴシック", 17.325!, System.Drawing.FontStyle.Bold)
        Me.WeekButton2.Location = New System.Drawing.Point(0, 70)
        Me.WeekButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.WeekButton2.Name = "WeekButton2"
        Me.WeekButton2.Size = New System.Drawing.Size(60, 33)
        Me.WeekButton2.TabIndex = 4
        Me.WeekButton2.Tag = "1"
        Me.WeekButton2.Text = "2週"
        Me.WeekButton2.UseVisualStyleBackColor = True
        '
        'WeekButton3
        '
        Me.WeekButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekButton3.Font = New System.Drawing.Font("ＭＳ ゴシック", 17.325!, System.Drawing.FontStyle.Bold)
        Me.WeekButton3.Location = New System.Drawing.Point(0, 103)
        Me.WeekButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.WeekButton3.Name = "WeekButton3"
        Me.WeekButton3.Size = New System.Drawing.Size(60, 33)
        Me.WeekButton3.TabIndex = 5
        Me.WeekButton3.Tag = "2"
        Me.WeekButton3.Text = "3週"
        Me.WeekButton3.UseVisualStyleBackColor = True
        '
        'WeekButton4
        '
        Me.WeekButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekButton4.Font = New System.Drawing.Font("ＭＳ ゴシック", 17.325!, System.Drawing.FontStyle.Bold)
        Me.WeekButton4.Location = New System.Drawing.Point(0, 136)
        Me.WeekButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.WeekButton4.Name = "WeekButton4"
        Me.WeekButton4.Size = New System.Drawing.Size(60, 33)
        Me.WeekButton4.TabIndex = 6
        Me.WeekButton4.Tag = "3"
        Me.WeekButton4.Text = "4週"
        Me.WeekButton4.UseVisualStyleBackColor = True
        '
        'DayOfWeekButton1
        '
        Me.DayOfWeekButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton1.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton1.ForeColor = System.Drawing.Color.Red
        Me.DayOfWeekButton1.Location = New System.Drawing.Point(67, 0)
        Me.DayOfWeekButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton1.Name = "DayOfWeekButton1"
        Me.DayOfWeekButton1.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton1.TabIndex = 9
        Me.DayOfWeekButton1.Tag = "0"
        Me.DayOfWeekButton1.Text = "日"
        Me.DayOfWeekButton1.UseVisualStyleBackColor = True
        '
        'DayOfWeekButton2
        '
        Me.DayOfWeekButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton2.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton2.Location = New System.Drawing.Point(127, 0)
        Me.DayOfWeekButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton2.Name = "DayOfWeekButton2"
        Me.DayOfWeekButton2.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton2.TabIndex = 10
        Me.DayOfWeekButton2.Tag = "1"
        Me.DayOfWeekButton2.Text = "月"
        Me.DayOfWeekButton2.UseVisualStyleBackColor = True
        '
        'DayOfWeekButton4
        '
        Me.DayOfWeekButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton4.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton4.Location = New System.Drawing.Point(247, 0)
        Me.DayOfWeekButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton4.Name = "DayOfWeekButton4"
        Me.DayOfWeekButton4.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton4.TabIndex = 11
        Me.DayOfWeekButton4.Tag = "3"
        Me.DayOfWeekButton4.Text = "水"
        Me.DayOfWeekButton4.UseVisualStyleBackColor = True
        '
        'WeekButton5
        '
        Me.WeekButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekButton5.Font = New System.Drawing.Font("ＭＳ ゴシック", 17.325!, System.Drawing.FontStyle.Bold)
        Me.WeekButton5.Location = New System.Drawing.Point(0, 169)
        Me.WeekButton5.Margin = New System.Windows.Forms.Padding(0)
        Me.WeekButton5.Name = "WeekButton5"
        Me.WeekButton5.Size = New System.Drawing.Size(60, 33)
        Me.WeekButton5.TabIndex = 12
        Me.WeekButton5.Tag = "4"
        Me.WeekButton5.Text = "5週"
        Me.WeekButton5.UseVisualStyleBackColor = True
        '
        'WeekButton6
        '
        Me.WeekButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WeekButton6.Font = New System.Drawing.Font("ＭＳ ゴシック", 17.325!, System.Drawing.FontStyle.Bold)
        Me.WeekButton6.Location = New System.Drawing.Point(0, 202)
        Me.WeekButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.WeekButton6.Name = "WeekButton6"
        Me.WeekButton6.Size = New System.Drawing.Size(60, 33)
        Me.WeekButton6.TabIndex = 13
        Me.WeekButton6.Tag = "5"
        Me.WeekButton6.Text = "6週"
        Me.WeekButton6.UseVisualStyleBackColor = True
        '
        'DateButton1
        '
        Me.DateButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton1.AutoSize = True
        Me.DateButton1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton1.ForeColor = System.Drawing.Color.Red
        Me.DateButton1.Location = New System.Drawing.Point(67, 37)
        Me.DateButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton1.Name = "DateButton1"
        Me.DateButton1.Size = New System.Drawing.Size(60, 33)
        Me.DateButton1.TabIndex = 8
        Me.DateButton1.Text = "1"
        Me.DateButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton1.UseVisualStyleBackColor = False
        '
        'DateButton2
        '
        Me.DateButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton2.AutoSize = True
        Me.DateButton2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton2.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton2.Location = New System.Drawing.Point(127, 37)
        Me.DateButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton2.Name = "DateButton2"
        Me.DateButton2.Size = New System.Drawing.Size(60, 33)
        Me.DateButton2.TabIndex = 14
        Me.DateButton2.Text = "2"
        Me.DateButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton2.UseVisualStyleBackColor = False
        '
        'DateButton3
        '
        Me.DateButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton3.AutoSize = True
        Me.DateButton3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton3.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton3.Location = New System.Drawing.Point(187, 37)
        Me.DateButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton3.Name = "DateButton3"
        Me.DateButton3.Size = New System.Drawing.Size(60, 33)
        Me.DateButton3.TabIndex = 16
        Me.DateButton3.Text = "3"
        Me.DateButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton3.UseVisualStyleBackColor = False
        '
        'DateButton4
        '
        Me.DateButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton4.AutoSize = True
        Me.DateButton4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton4.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton4.Location = New System.Drawing.Point(247, 37)
        Me.DateButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton4.Name = "DateButton4"
        Me.DateButton4.Size = New System.Drawing.Size(60, 33)
        Me.DateButton4.TabIndex = 19
        Me.DateButton4.Text = "4"
        Me.DateButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton4.UseVisualStyleBackColor = False
        '
        'DateButton5
        '
        Me.DateButton5.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton5.AutoSize = True
        Me.DateButton5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton5.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton5.Location = New System.Drawing.Point(307, 37)
        Me.DateButton5.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton5.Name = "DateButton5"
        Me.DateButton5.Size = New System.Drawing.Size(60, 33)
        Me.DateButton5.TabIndex = 21
        Me.DateButton5.Text = "5"
        Me.DateButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton5.UseVisualStyleBackColor = False
        '
        'DateButton6
        '
        Me.DateButton6.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton6.AutoSize = True
        Me.DateButton6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton6.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton6.Location = New System.Drawing.Point(367, 37)
        Me.DateButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton6.Name = "DateButton6"
        Me.DateButton6.Size = New System.Drawing.Size(60, 33)
        Me.DateButton6.TabIndex = 23
        Me.DateButton6.Text = "6"
        Me.DateButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton6.UseVisualStyleBackColor = False
        '
        'DateButton7
        '
        Me.DateButton7.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton7.AutoSize = True
        Me.DateButton7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton7.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton7.ForeColor = System.Drawing.Color.Blue
        Me.DateButton7.Location = New System.Drawing.Point(427, 37)
        Me.DateButton7.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton7.Name = "DateButton7"
        Me.DateButton7.Size = New System.Drawing.Size(60, 33)
        Me.DateButton7.TabIndex = 15
        Me.DateButton7.Text = "7"
        Me.DateButton7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton7.UseVisualStyleBackColor = False
        '
        'DateButton8
        '
        Me.DateButton8.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton8.AutoSize = True
        Me.DateButton8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton8.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton8.ForeColor = System.Drawing.Color.Red
        Me.DateButton8.Location = New System.Drawing.Point(67, 70)
        Me.DateButton8.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton8.Name = "DateButton8"
        Me.DateButton8.Size = New System.Drawing.Size(60, 33)
        Me.DateButton8.TabIndex = 17
        Me.DateButton8.Text = "8"
        Me.DateButton8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton8.UseVisualStyleBackColor = False
        '
        'DateButton9
        '
        Me.DateButton9.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton9.AutoSize = True
        Me.DateButton9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton9.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton9.Location = New System.Drawing.Point(127, 70)
        Me.DateButton9.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton9.Name = "DateButton9"
        Me.DateButton9.Size = New System.Drawing.Size(60, 33)
        Me.DateButton9.TabIndex = 18
        Me.DateButton9.Text = "9"
        Me.DateButton9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton9.UseVisualStyleBackColor = False
        '
        'DateButton10
        '
        Me.DateButton10.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton10.AutoSize = True
        Me.DateButton10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton10.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton10.Location = New System.Drawing.Point(187, 70)
        Me.DateButton10.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton10.Name = "DateButton10"
        Me.DateButton10.Size = New System.Drawing.Size(60, 33)
        Me.DateButton10.TabIndex = 20
        Me.DateButton10.Text = "10"
        Me.DateButton10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton10.UseVisualStyleBackColor = False
        '
        'DateButton11
        '
        Me.DateButton11.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton11.AutoSize = True
        Me.DateButton11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton11.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton11.Location = New System.Drawing.Point(247, 70)
        Me.DateButton11.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton11.Name = "DateButton11"
        Me.DateButton11.Size = New System.Drawing.Size(60, 33)
        Me.DateButton11.TabIndex = 22
        Me.DateButton11.Text = "11"
        Me.DateButton11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton11.UseVisualStyleBackColor = False
        '
        'DateButton12
        '
        Me.DateButton12.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton12.AutoSize = True
        Me.DateButton12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton12.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton12.Location = New System.Drawing.Point(307, 70)
        Me.DateButton12.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton12.Name = "DateButton12"
        Me.DateButton12.Size = New System.Drawing.Size(60, 33)
        Me.DateButton12.TabIndex = 24
        Me.DateButton12.Text = "12"
        Me.DateButton12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton12.UseVisualStyleBackColor = False
        '
        'DateButton13
        '
        Me.DateButton13.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton13.AutoSize = True
        Me.DateButton13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton13.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton13.Location = New System.Drawing.Point(367, 70)
        Me.DateButton13.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton13.Name = "DateButton13"
        Me.DateButton13.Size = New System.Drawing.Size(60, 33)
        Me.DateButton13.TabIndex = 25
        Me.DateButton13.Text = "13"
        Me.DateButton13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton13.UseVisualStyleBackColor = False
        '
        'DateButton14
        '
        Me.DateButton14.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton14.AutoSize = True
        Me.DateButton14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton14.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton14.ForeColor = System.Drawing.Color.Blue
        Me.DateButton14.Location = New System.Drawing.Point(427, 70)
        Me.DateButton14.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton14.Name = "DateButton14"
        Me.DateButton14.Size = New System.Drawing.Size(60, 33)
        Me.DateButton14.TabIndex = 26
        Me.DateButton14.Text = "14"
        Me.DateButton14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton14.UseVisualStyleBackColor = False
        '
        'DateButton15
        '
        Me.DateButton15.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton15.AutoSize = True
        Me.DateButton15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton15.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton15.ForeColor = System.Drawing.Color.Red
        Me.DateButton15.Location = New System.Drawing.Point(67, 103)
        Me.DateButton15.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton15.Name = "DateButton15"
        Me.DateButton15.Size = New System.Drawing.Size(60, 33)
        Me.DateButton15.TabIndex = 27
        Me.DateButton15.Text = "15"
        Me.DateButton15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton15.UseVisualStyleBackColor = False
        '
        'DateButton16
        '
        Me.DateButton16.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton16.AutoSize = True
        Me.DateButton16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton16.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton16.Location = New System.Drawing.Point(127, 103)
        Me.DateButton16.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton16.Name = "DateButton16"
        Me.DateButton16.Size = New System.Drawing.Size(60, 33)
        Me.DateButton16.TabIndex = 28
        Me.DateButton16.Text = "16"
        Me.DateButton16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton16.UseVisualStyleBackColor = False
        '
        'DateButton17
        '
        Me.DateButton17.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton17.AutoSize = True
        Me.DateButton17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton17.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton17.Location = New System.Drawing.Point(187, 103)
        Me.DateButton17.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton17.Name = "DateButton17"
        Me.DateButton17.Size = New System.Drawing.Size(60, 33)
        Me.DateButton17.TabIndex = 29
        Me.DateButton17.Text = "17"
        Me.DateButton17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton17.UseVisualStyleBackColor = False
        '
        'DateButton18
        '
        Me.DateButton18.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton18.AutoSize = True
        Me.DateButton18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton18.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton18.ForeColor = System.Drawing.Color.Lime
        Me.DateButton18.Location = New System.Drawing.Point(247, 103)
        Me.DateButton18.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton18.Name = "DateButton18"
        Me.DateButton18.Size = New System.Drawing.Size(60, 33)
        Me.DateButton18.TabIndex = 30
        Me.DateButton18.Text = "18"
        Me.DateButton18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton18.UseVisualStyleBackColor = False
        '
        'DateButton19
        '
        Me.DateButton19.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton19.AutoSize = True
        Me.DateButton19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton19.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton19.Location = New System.Drawing.Point(307, 103)
        Me.DateButton19.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton19.Name = "DateButton19"
        Me.DateButton19.Size = New System.Drawing.Size(60, 33)
        Me.DateButton19.TabIndex = 31
        Me.DateButton19.Text = "19"
        Me.DateButton19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton19.UseVisualStyleBackColor = False
        '
        'DateButton20
        '
        Me.DateButton20.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton20.AutoSize = True
        Me.DateButton20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton20.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton20.Location = New System.Drawing.Point(367, 103)
        Me.DateButton20.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton20.Name = "DateButton20"
        Me.DateButton20.Size = New System.Drawing.Size(60, 33)
        Me.DateButton20.TabIndex = 32
        Me.DateButton20.Text = "20"
        Me.DateButton20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton20.UseVisualStyleBackColor = False
        '
        'DateButton21
        '
        Me.DateButton21.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton21.AutoSize = True
        Me.DateButton21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton21.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton21.ForeColor = System.Drawing.Color.Blue
        Me.DateButton21.Location = New System.Drawing.Point(427, 103)
        Me.DateButton21.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton21.Name = "DateButton21"
        Me.DateButton21.Size = New System.Drawing.Size(60, 33)
        Me.DateButton21.TabIndex = 33
        Me.DateButton21.Text = "21"
        Me.DateButton21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton21.UseVisualStyleBackColor = False
        '
        'DateButton22
        '
        Me.DateButton22.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton22.AutoSize = True
        Me.DateButton22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton22.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton22.ForeColor = System.Drawing.Color.Red
        Me.DateButton22.Location = New System.Drawing.Point(67, 136)
        Me.DateButton22.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton22.Name = "DateButton22"
        Me.DateButton22.Size = New System.Drawing.Size(60, 33)
        Me.DateButton22.TabIndex = 34
        Me.DateButton22.Text = "22"
        Me.DateButton22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton22.UseVisualStyleBackColor = False
        '
        'DateButton23
        '
        Me.DateButton23.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton23.AutoSize = True
        Me.DateButton23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton23.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton23.Location = New System.Drawing.Point(127, 136)
        Me.DateButton23.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton23.Name = "DateButton23"
        Me.DateButton23.Size = New System.Drawing.Size(60, 33)
        Me.DateButton23.TabIndex = 44
        Me.DateButton23.Text = "23"
        Me.DateButton23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton23.UseVisualStyleBackColor = False
        '
        'DateButton24
        '
        Me.DateButton24.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton24.AutoSize = True
        Me.DateButton24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton24.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton24.Location = New System.Drawing.Point(187, 136)
        Me.DateButton24.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton24.Name = "DateButton24"
        Me.DateButton24.Size = New System.Drawing.Size(60, 33)
        Me.DateButton24.TabIndex = 46
        Me.DateButton24.Text = "24"
        Me.DateButton24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton24.UseVisualStyleBackColor = False
        '
        'DateButton25
        '
        Me.DateButton25.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton25.AutoSize = True
        Me.DateButton25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton25.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton25.Location = New System.Drawing.Point(247, 136)
        Me.DateButton25.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton25.Name = "DateButton25"
        Me.DateButton25.Size = New System.Drawing.Size(60, 33)
        Me.DateButton25.TabIndex = 36
        Me.DateButton25.Text = "25"
        Me.DateButton25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton25.UseVisualStyleBackColor = False
        '
        'DateButton26
        '
        Me.DateButton26.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton26.AutoSize = True
        Me.DateButton26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton26.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.DateButton26.FlatAppearance.BorderSize = 3
        Me.DateButton26.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        Me.DateButton26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateButton26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Cyan
        Me.DateButton26.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton26.Location = New System.Drawing.Point(307, 136)
        Me.DateButton26.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton26.Name = "DateButton26"
        Me.DateButton26.Size = New System.Drawing.Size(60, 33)
        Me.DateButton26.TabIndex = 37
        Me.DateButton26.Text = "26"
        Me.DateButton26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton26.UseVisualStyleBackColor = False
        '
        'DateButton27
        '
        Me.DateButton27.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton27.AutoSize = True
        Me.DateButton27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton27.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton27.Location = New System.Drawing.Point(367, 136)
        Me.DateButton27.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton27.Name = "DateButton27"
        Me.DateButton27.Size = New System.Drawing.Size(60, 33)
        Me.DateButton27.TabIndex = 35
        Me.DateButton27.Text = "27"
        Me.DateButton27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton27.UseVisualStyleBackColor = False
        '
        'DateButton28
        '
        Me.DateButton28.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton28.AutoSize = True
        Me.DateButton28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton28.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton28.ForeColor = System.Drawing.Color.Blue
        Me.DateButton28.Location = New System.Drawing.Point(427, 136)
        Me.DateButton28.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton28.Name = "DateButton28"
        Me.DateButton28.Size = New System.Drawing.Size(60, 33)
        Me.DateButton28.TabIndex = 42
        Me.DateButton28.Text = "28"
        Me.DateButton28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton28.UseVisualStyleBackColor = False
        '
        'DateButton29
        '
        Me.DateButton29.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton29.AutoSize = True
        Me.DateButton29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton29.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton29.ForeColor = System.Drawing.Color.Red
        Me.DateButton29.Location = New System.Drawing.Point(67, 169)
        Me.DateButton29.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton29.Name = "DateButton29"
        Me.DateButton29.Size = New System.Drawing.Size(60, 33)
        Me.DateButton29.TabIndex = 45
        Me.DateButton29.Text = "29"
        Me.DateButton29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton29.UseVisualStyleBackColor = False
        '
        'DateButton30
        '
        Me.DateButton30.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton30.AutoSize = True
        Me.DateButton30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton30.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton30.Location = New System.Drawing.Point(127, 169)
        Me.DateButton30.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton30.Name = "DateButton30"
        Me.DateButton30.Size = New System.Drawing.Size(60, 33)
        Me.DateButton30.TabIndex = 47
        Me.DateButton30.Text = "30"
        Me.DateButton30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton30.UseVisualStyleBackColor = False
        '
        'DateButton31
        '
        Me.DateButton31.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton31.AutoSize = True
        Me.DateButton31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton31.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton31.Location = New System.Drawing.Point(187, 169)
        Me.DateButton31.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton31.Name = "DateButton31"
        Me.DateButton31.Size = New System.Drawing.Size(60, 33)
        Me.DateButton31.TabIndex = 38
        Me.DateButton31.Text = "31"
        Me.DateButton31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton31.UseVisualStyleBackColor = False
        '
        'DateButton32
        '
        Me.DateButton32.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton32.AutoSize = True
        Me.DateButton32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton32.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton32.Location = New System.Drawing.Point(247, 169)
        Me.DateButton32.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton32.Name = "DateButton32"
        Me.DateButton32.Size = New System.Drawing.Size(60, 33)
        Me.DateButton32.TabIndex = 39
        Me.DateButton32.Text = "32"
        Me.DateButton32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton32.UseVisualStyleBackColor = False
        '
        'DateButton33
        '
        Me.DateButton33.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton33.AutoSize = True
        Me.DateButton33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton33.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton33.Location = New System.Drawing.Point(307, 169)
        Me.DateButton33.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton33.Name = "DateButton33"
        Me.DateButton33.Size = New System.Drawing.Size(60, 33)
        Me.DateButton33.TabIndex = 40
        Me.DateButton33.Text = "33"
        Me.DateButton33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton33.UseVisualStyleBackColor = False
        '
        'DateButton34
        '
        Me.DateButton34.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton34.AutoSize = True
        Me.DateButton34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton34.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton34.Location = New System.Drawing.Point(367, 169)
        Me.DateButton34.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton34.Name = "DateButton34"
        Me.DateButton34.Size = New System.Drawing.Size(60, 33)
        Me.DateButton34.TabIndex = 41
        Me.DateButton34.Text = "34"
        Me.DateButton34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton34.UseVisualStyleBackColor = False
        '
        'DateButton35
        '
        Me.DateButton35.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton35.AutoSize = True
        Me.DateButton35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton35.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton35.ForeColor = System.Drawing.Color.Blue
        Me.DateButton35.Location = New System.Drawing.Point(427, 169)
        Me.DateButton35.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton35.Name = "DateButton35"
        Me.DateButton35.Size = New System.Drawing.Size(60, 33)
        Me.DateButton35.TabIndex = 43
        Me.DateButton35.Text = "35"
        Me.DateButton35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton35.UseVisualStyleBackColor = False
        '
        'DateButton36
        '
        Me.DateButton36.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton36.AutoSize = True
        Me.DateButton36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton36.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton36.ForeColor = System.Drawing.Color.Red
        Me.DateButton36.Location = New System.Drawing.Point(67, 202)
        Me.DateButton36.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton36.Name = "DateButton36"
        Me.DateButton36.Size = New System.Drawing.Size(60, 33)
        Me.DateButton36.TabIndex = 48
        Me.DateButton36.Text = "36"
        Me.DateButton36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton36.UseVisualStyleBackColor = False
        '
        'DateButton37
        '
        Me.DateButton37.Appearance = System.Windows.Forms.Appearance.Button
        Me.DateButton37.AutoSize = True
        Me.DateButton37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateButton37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateButton37.Font = New System.Drawing.Font("ＭＳ ゴシック", 19.8!, System.Drawing.FontStyle.Bold)
        Me.DateButton37.Location = New System.Drawing.Point(127, 202)
        Me.DateButton37.Margin = New System.Windows.Forms.Padding(0)
        Me.DateButton37.Name = "DateButton37"
        Me.DateButton37.Size = New System.Drawing.Size(60, 33)
        Me.DateButton37.TabIndex = 50
        Me.DateButton37.Text = "37"
        Me.DateButton37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.DateButton37.UseVisualStyleBackColor = False
        '
        'DayOfWeekButton7
        '
        Me.DayOfWeekButton7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DayOfWeekButton7.Font = New System.Drawing.Font("MS UI Gothic", 17.325!, System.Drawing.FontStyle.Bold)
        Me.DayOfWeekButton7.ForeColor = System.Drawing.Color.Blue
        Me.DayOfWeekButton7.Location = New System.Drawing.Point(427, 0)
        Me.DayOfWeekButton7.Margin = New System.Windows.Forms.Padding(0)
        Me.DayOfWeekButton7.Name = "DayOfWeekButton7"
        Me.DayOfWeekButton7.Size = New System.Drawing.Size(60, 33)
        Me.DayOfWeekButton7.TabIndex = 51
        Me.DayOfWeekButton7.Tag = "6"
        Me.DayOfWeekButton7.Text = "土"
        Me.DayOfWeekButton7.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelEx1
        '
        Me.TableLayoutPanelEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanelEx1.ColumnCount = 4
        Me.TableLayoutPanelEx1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelEx1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanelEx1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelEx1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelEx1.Controls.Add(Me.PrevMonthButton, 0, 0)
        Me.TableLayoutPanelEx1.Controls.Add(Me.NextMonthButton, 3, 0)
        Me.TableLayoutPanelEx1.Controls.Add(Me.NextYearButton, 2, 0)
        Me.TableLayoutPanelEx1.Controls.Add(Me.PrevYearButton, 2, 1)
        Me.TableLayoutPanelEx1.Controls.Add(Me.lblMonthView, 1, 0)
        Me.TableLayoutPanelEx1.FocusedBackColor = System.Drawing.Color.Empty
        Me.TableLayoutPanelEx1.Location = New System.Drawing.Point(18, 6)
        Me.TableLayoutPanelEx1.Name = "TableLayoutPanelEx1"
        Me.TableLayoutPanelEx1.RowCount = 2
        Me.TableLayoutPanelEx1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEx1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelEx1.Size = New System.Drawing.Size(486, 62)
        Me.TableLayoutPanelEx1.TabIndex = 1
        '
        'PrevMonthButton
        '
        Me.PrevMonthButton.BackgroundImage = CType(resources.GetObject("PrevMonthButton.BackgroundImage"), System.Drawing.Image)
        Me.PrevMonthButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PrevMonthButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrevMonthButton.Font = New System.Drawing.Font("MS UI Gothic", 25.2!)
        Me.PrevMonthButton.Location = New System.Drawing.Point(0, 0)
        Me.PrevMonthButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PrevMonthButton.Name = "PrevMonthButton"
        Me.TableLayoutPanelEx1.SetRowSpan(Me.PrevMonthButton, 2)
        Me.PrevMonthButton.Size = New System.Drawing.Size(48, 62)
        Me.PrevMonthButton.TabIndex = 0
        Me.PrevMonthButton.UseVisualStyleBackColor = True
        '
        'NextMonthButton
        '
        Me.NextMonthButton.BackgroundImage = CType(resources.GetObject("NextMonthButton.BackgroundImage"), System.Drawing.Image)
        Me.NextMonthButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.NextMonthButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NextMonthButton.Font = New System.Drawing.Font("MS UI Gothic", 26.25!)
        Me.NextMonthButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.NextMonthButton.Location = New System.Drawing.Point(436, 0)
        Me.NextMonthButton.Margin = New System.Windows.Forms.Padding(0)
        Me.NextMonthButton.Name = "NextMonthButton"
        Me.TableLayoutPanelEx1.SetRowSpan(Me.NextMonthButton, 2)
        Me.NextMonthButton.Size = New System.Drawing.Size(50, 62)
        Me.NextMonthButton.TabIndex = 1
        Me.NextMonthButton.UseVisualStyleBackColor = True
        '
        'NextYearButton
        '
        Me.NextYearButton.BackgroundImage = CType(resources.GetObject("NextYearButton.BackgroundImage"), System.Drawing.Image)
        Me.NextYearButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.NextYearButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NextYearButton.Font = New System.Drawing.Font("MS UI Gothic", 16.275!)
        Me.NextYearButton.Location = New System.Drawing.Point(388, 0)
        Me.NextYearButton.Margin = New System.Windows.Forms.Padding(0)
        Me.NextYearButton.Name = "NextYearButton"
        Me.NextYearButton.Size = New System.Drawing.Size(48, 31)
        Me.NextYearButton.TabIndex = 2
        Me.NextYearButton.UseVisualStyleBackColor = True
        '
        'PrevYearButton
        '
        Me.PrevYearButton.BackgroundImage = CType(resources.GetObject("PrevYearButton.BackgroundImage"), System.Drawing.Image)
        Me.PrevYearButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PrevYearButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrevYearButton.Font = New System.Drawing.Font("MS UI Gothic", 16.275!)
        Me.PrevYearButton.Location = New System.Drawing.Point(388, 31)
        Me.PrevYearButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PrevYearButton.Name = "PrevYearButton"
        Me.PrevYearButton.Size = New System.Drawing.Size(48, 31)
        Me.PrevYearButton.TabIndex = 3
        Me.PrevYearButton.UseVisualStyleBackColor = True
        '
        'lblMonthView
        '
        Me.lblMonthView.AutoSize = True
        Me.lblMonthView.BackColor = System.Drawing.Color.White
        Me.lblMonthView.BackColor2 = System.Drawing.Color.White
        Me.lblMonthView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMonthView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMonthView.EdgeColor = System.Drawing.Color.DarkBlue
        Me.lblMonthView.EdgeLineWidth = 5
        Me.lblMonthView.Font = New System.Drawing.Font("ＭＳ ゴシック", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMonthView.ForeColor = System.Drawing.Color.White
        Me.lblMonthView.Location = New System.Drawing.Point(49, 1)
        Me.lblMonthView.Margin = New System.Windows.Forms.Padding(1)
        Me.lblMonthView.Name = "lblMonthView"
        Me.TableLayoutPanelEx1.SetRowSpan(Me.lblMonthView, 2)
        Me.lblMonthView.Size = New System.Drawing.Size(338, 60)
        Me.lblMonthView.TabIndex = 4
        Me.lblMonthView.Text = "2011年11月"
        Me.lblMonthView.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCalender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(523, 356)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanelEx2)
        Me.Controls.Add(Me.tblLayoutPanel)
        Me.Controls.Add(Me.TableLayoutPanelEx1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(531, 367)
        Me.Name = "frmCalender"
        Me.ShowInTaskbar = False
        Me.Text = "　"
        Me.TableLayoutPanelEx2.ResumeLayout(False)
        Me.tblLayoutPanel.ResumeLayout(False)
        Me.tblLayoutPanel.PerformLayout()
        Me.TableLayoutPanelEx1.ResumeLayout(False)
        Me.TableLayoutPanelEx1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WeekButton1 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents WeekButton2 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents WeekButton3 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents WeekButton4 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents AllSelectButton As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DayOfWeekButton6 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DayOfWeekButton5 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DayOfWeekButton3 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DayOfWeekButton1 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DayOfWeekButton2 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DayOfWeekButton4 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents WeekButton5 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents WeekButton6 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents DateButton1 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton2 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton7 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton3 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton8 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton9 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton4 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton10 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton5 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton11 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton6 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton12 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton13 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton14 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton15 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton16 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton17 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton18 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton19 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton20 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton21 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton22 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton27 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton25 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton26 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton31 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton32 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton33 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton34 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton28 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton35 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton23 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton29 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton24 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton30 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DateButton36 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents tblLayoutPanel As Global.HViceMinister.TableLayoutPanelEx
    Friend WithEvents DateButton37 As Global.HViceMinister.ResizeFontCheckbox
    Friend WithEvents DayOfWeekButton7 As Global.HViceMinister.ResizeFontButton
    Friend WithEvents TableLayoutPanelEx1 As Global.HViceMinister.TableLayoutPanelEx
    Friend WithEvents PrevMonthButton As Global.HViceMinister.ResizeFontButton
    Friend WithEvents NextMonthButton As Global.HViceMinister.ResizeFontButton
    Friend WithEvents NextYearButton As Global.HViceMinister.ResizeFontButton
    Friend WithEvents PrevYearButton As Global.HViceMinister.ResizeFontButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblMonthView As Global.HViceMinister.GradationLabel
    Friend WithEvents TableLayoutPanelEx2 As Global.HViceMinister.TableLayoutPanelEx
    Friend WithEvents btnClear As System.Windows.Forms.Button

End Class
