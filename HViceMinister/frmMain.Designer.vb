<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettingsOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHb = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHbConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHbMaster = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHbRegiCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHbDeleteDen = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblManager = New System.Windows.Forms.ToolStripStatusLabel
        Me.mnuRegi = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegiSysDate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegiImport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegiSend = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "終了(&X)"
        '
        'mnuSettings
        '
        Me.MenuStrip1.Items.Add(Me.mnuSettings)
        Me.mnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSettingsOpen})
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "設定(&S)"
        '
        'mnuSettingsOpen
        '
        Me.mnuSettingsOpen.Name = "mnuSettingsOpen"
        Me.mnuSettingsOpen.Text = "環境設定(&E)..."
        'mnuHb
        '
        Me.MenuStrip1.Items.Add(Me.mnuHb)
        Me.mnuHb.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHbConnect, Me.mnuHbMaster, Me.mnuHbRegiCheck, Me.mnuHbDeleteDen})
        Me.mnuHb.Name = "mnuHb"
        Me.mnuHb.Text = "会計(&H)"
        Me.mnuHbConnect.Name = "mnuHbConnect"
        Me.mnuHbConnect.Text = "会計データに接続(&C)"
        Me.mnuHbMaster.Name = "mnuHbMaster"
        Me.mnuHbMaster.Text = "マスタ取得(&M)"
        Me.mnuHbRegiCheck.Name = "mnuHbRegiCheck"
        Me.mnuHbRegiCheck.Text = "レジ売上のマスタ確認(&R)"
        Me.mnuHbDeleteDen.Name = "mnuHbDeleteDen"
        Me.mnuHbDeleteDen.Text = "売上・入金伝票の削除(&D)"
        'mnuRegi
        '
        Me.MenuStrip1.Items.Add(Me.mnuRegi)
        Me.mnuRegi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegiSysDate, Me.mnuRegiImport, Me.mnuRegiSend})
        Me.mnuRegi.Name = "mnuRegi"
        Me.mnuRegi.Text = "レジ(&R)"
        Me.mnuRegiSysDate.Name = "mnuRegiSysDate"
        Me.mnuRegiSysDate.Text = "精算一覧(&L)"
        Me.mnuRegiImport.Name = "mnuRegiImport"
        Me.mnuRegiImport.Text = "売上取込(&I)"
        Me.mnuRegiSend.Name = "mnuRegiSend"
        Me.mnuRegiSend.Text = "マスタ送信(&M)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblManager})
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Spring = True
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblManager (入力担当者名)
        '
        Me.lblManager.Name = "lblManager"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "販売事務次官"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettingsOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHbConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHbMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHbRegiCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHbDeleteDen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblManager As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuRegi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegiSysDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegiImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegiSend As System.Windows.Forms.ToolStripMenuItem
End Class
