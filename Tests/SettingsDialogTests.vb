Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports HViceMinister

''' <summary>
''' 環境設定画面 (frmSettings)：読込・適用・OK・キャンセルと、各コントロールの連動
''' </summary>
Public Class SettingsDialogTests

    Private Shared Function Open() As frmSettings
        ' The dialog is shown non-modally and messages are pumped so its load handlers run before
        ' the test touches controls.
        Dim frm As New frmSettings
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function SavedMain() As XElement
        ' The file is read from disk, so assertions check what was written rather than what is
        ' held in memory.
        Return XDocument.Load(SettingsMain.GetSettingFilePath()).Root
    End Function

    <Fact>
    Public Sub ApplySavesEachKindOfControlAndTheDialogShowsItAgain()
        Dim st As SettingsMain = TestEnv.NewSettings()
        Dim prtDialog As Boolean = Not st.PrtDialog
        Dim picked As String = st.BkFolder & "Picked"
        ' 倉庫コンボは LINK.dat の倉庫マスタをコードの数値順に並べる
        Using db As New JetDbAccess(st.strConnectLink)
            For Each souko As String() In {New String() {"10", "本社倉庫"}, New String() {"9", "第二倉庫"}}
                db.Parameters.Clear()
                db.Parameters.Add("@コード", OleDbType.VarChar).Value = souko(0)
                db.Parameters.Add("@名称", OleDbType.VarChar).Value = souko(1)
                Assert.Equal(1, db.Execute("INSERT INTO MST_SOUKO (コード, 名称) VALUES (?, ?);"))
            Next
        End Using
        Using frm As frmSettings = Open()
            ' The combo starts with 送らない, followed by warehouse 9 then 10. Index 2 therefore picks
            ' code 10, which is saved as SoukoDataAdd.
            Assert.Equal({"送らない", "第二倉庫", "本社倉庫"}, frm.cmbSoukoCodeAdd.Items.Cast(Of Object).Select(Function(i) i.ToString()))
            ' Apply starts disabled after loading, enables on a change, and disables again after
            ' it saves. The dialog stays open.
            Assert.False(frm.btnApply.Enabled)
            frm.cmbSoukoCodeAdd.SelectedIndex = 2
            frm.chkPrtDialog.Checked = prtDialog
            frm.cmbAppType.SelectedIndex = SettingsMain.ApplicationType.Obterex
            frm.txtItakuTitle.Text = "納品書（委託）"
            ' 参照ボタンが返すような末尾の区切りのないフォルダ
            frm.txtDbBkFolder.Text = picked
            frm.numBackUpDate.Value = 30
            frm.rbtnDelete.Checked = True
            frm.cmbHbLogin.SelectedIndex = SettingsMain.LoginProcess.SpecifyUser
            frm.txtHbUserName.Text = "user1"
            frm.txtHbPassword.Text = "secret"
            Assert.True(frm.btnApply.Enabled)
            frm.btnApply.PerformClick()
            Assert.False(frm.btnApply.Enabled)
            Assert.True(frm.Visible)
        End Using

        Dim xml As XElement = SavedMain()
        Assert.Equal(prtDialog.ToString().ToLower(), xml.Element("PrtDialog").Value)
        Assert.Equal("Obterex", xml.Element("AppType").Value)
        Assert.Equal("納品書（委託）", xml.Element("ItakuNouhinSyoTitle").Value)
        ' A trailing separator is appended to the picked folder when saved.
        Assert.Equal(picked & Path.DirectorySeparatorChar, xml.Element("BkFolder").Value)
        Assert.Equal("30", xml.Element("DataDelDate").Value)
        ' The delete radio button is stored as DeletePermanently in SendToRecycle.
        Assert.Equal("DeletePermanently", xml.Element("SendToRecycle").Value)
        Assert.Equal("SpecifyUser", xml.Element("HbLogin").Value)
        Assert.Equal("10", xml.Element("SoukoDataAdd").Value)
        ' パスワードは暗号化して保存され、読込時に元に戻る
        Dim user As XElement = XDocument.Load(SettingsHbUser.GetSettingFilePath()).Root
        Assert.Equal("user1", user.Element("HbLoginUser").Value)
        Assert.NotEqual("", user.Element("HbLoginPassword").Value)
        Assert.DoesNotContain("secret", user.ToString())

        ' Settings are reloaded from disk so that the reopened dialog and the decrypted password
        ' reflect the saved files.
        HViceMinister.My.MyApplication.LoadSettings()
        Assert.Equal("secret", SettingsHbUser.Setting.HbLoginDecryptPassword)
        Using frm As frmSettings = Open()
            Assert.Equal(prtDialog, frm.chkPrtDialog.Checked)
            Assert.Equal(CInt(SettingsMain.ApplicationType.Obterex), frm.cmbAppType.SelectedIndex)
            Assert.Equal("納品書（委託）", frm.txtItakuTitle.Text)
            Assert.Equal(30D, frm.numBackUpDate.Value)
            Assert.True(frm.rbtnDelete.Checked)
            Assert.Equal("user1", frm.txtHbUserName.Text)
            Assert.Equal("本社倉庫", frm.cmbSoukoCodeAdd.Text)
            ' The tab is selected first because a control on a hidden tab reports Visible as
            ' False.
            CType(frm.Controls("TabControl"), TabControl).SelectedTab = frm.pageOther
            Assert.True(frm.gBoxObterex.Visible)
            ' 入力し直さなければ保存済みのパスワードはそのまま
            frm.btnOK.PerformClick()
            Assert.False(frm.Visible)
        End Using
        ' After OK without retyping, reloading still decrypts to the same password.
        HViceMinister.My.MyApplication.LoadSettings()
        Assert.Equal("secret", SettingsHbUser.Setting.HbLoginDecryptPassword)
    End Sub

    <Fact>
    Public Sub CustomerCodeListShowsInItsOwnBox()
        Dim st As SettingsMain = TestEnv.NewSettings()
        st.GetTokuiMstCheck = True
        ' Type1 1 with both a limit value and a code list set: the list must fill the code box,
        ' not the value box.
        st.GetTokuiLimitType1 = 1
        st.GetTokuiLimitValue = "076"
        st.GetTokuiCodeValue = "1001,1002"
        Try
            Using frm As frmSettings = Open()
                Assert.True(frm.rbtnTokuiCode.Checked)
                Assert.Equal("1001,1002", frm.txtLimitedTokuiCode.Text)
                Assert.NotEqual("1001,1002", frm.txtChkTokui.Text)
            End Using
        Finally
            st.GetTokuiMstCheck = False
        End Try
    End Sub

    <Fact>
    Public Sub CancelClosesWithoutSaving()
        TestEnv.NewSettings()
        ' Comparing the file byte for byte proves Cancel wrote nothing.
        Dim before As Byte() = File.ReadAllBytes(SettingsMain.GetSettingFilePath())
        Using frm As frmSettings = Open()
            frm.numBackUpDate.Value = 77
            frm.chkPrtDialog.Checked = Not frm.chkPrtDialog.Checked
            frm.btnCancel.PerformClick()
            Assert.True(frm.IsCancelled)
            Assert.False(frm.Visible)
        End Using
        Assert.Equal(before, File.ReadAllBytes(SettingsMain.GetSettingFilePath()))
        Assert.NotEqual(77, SettingsMain.Setting.DataDelDate)
    End Sub

    <Fact>
    Public Sub BackupDaysOutOfRangeFailTheCheck()
        TestEnv.NewSettings()
        ' 範囲外の値は SaveSettings がメッセージを出して保存しない。そのメッセージは
        ' モーダルなので、保存可否を決める DataCheck の結果で確かめる
        Dim dataCheck As MethodInfo = GetType(frmSettings).GetMethod("DataCheck", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using frm As frmSettings = Open()
            ' Minimum is lowered because setting Value below Minimum throws. 0 then fails the
            ' check and 999 passes.
            frm.numBackUpDate.Minimum = 0
            frm.numBackUpDate.Value = 0
            Assert.False(CBool(dataCheck.Invoke(frm, Nothing)))
            frm.numBackUpDate.Value = 999
            Assert.True(CBool(dataCheck.Invoke(frm, Nothing)))
        End Using
    End Sub

    <Fact>
    Public Sub HandlersChangeWhatTheyGovern()
        TestEnv.NewSettings()
        ' Two entries give index 0 as 送らない and index 1 as a real item.
        SettingsHb.Setting.HbUridenCredit.Clear()
        SettingsHb.Setting.HbUridenCredit.Add("送らない", "")
        SettingsHb.Setting.HbUridenCredit.Add("摘要", "摘要")
        Using frm As frmSettings = Open()
            ' ページを選ぶとタイトルが追従する
            Dim tab As TabControl = CType(frm.Controls("TabControl"), TabControl)
            tab.SelectedTab = frm.pageHandy
            Assert.Equal(frm.pageHandy.Text, frm.lblTitle.Text)

            ' 部門データ付加
            frm.cmbBumonCodeAdd.SelectedIndex = 0
            Assert.False(frm.txtRegiUriBumon.Enabled)
            frm.cmbBumonCodeAdd.SelectedIndex = 1
            Assert.True(frm.txtRegiUriBumon.Enabled)

            ' ログイン方法
            frm.cmbHbLogin.SelectedIndex = SettingsMain.LoginProcess.LastSelectUser
            Assert.False(frm.txtHbUserName.Enabled)
            Assert.False(frm.txtHbPassword.Enabled)
            frm.cmbHbLogin.SelectedIndex = SettingsMain.LoginProcess.SpecifyUser
            Assert.True(frm.txtHbUserName.Enabled)
            Assert.True(frm.txtHbPassword.Enabled)

            ' 金種名称
            frm.cmbCredit.SelectedIndex = 0
            Assert.False(frm.gboxMeisyo.Enabled)
            frm.cmbCredit.SelectedIndex = 1
            Assert.True(frm.gboxMeisyo.Enabled)

            ' 桁数0ではコード変換を選べない
            frm.NumTantoKeta.Value = 5
            Assert.True(frm.cmbTantoKeta.Enabled)
            frm.NumTantoKeta.Value = 0
            Assert.False(frm.cmbTantoKeta.Enabled)

            ' 商品マスタの対象選択
            frm.chkGetSyoMst.Checked = True
            ' Selecting by code enables the limited panel and pnlLimit2 but not pnlLimit1.
            ' Unchecking the fetch disables the whole panel.
            frm.rbtnSyoCode.Checked = True
            Assert.True(frm.pnlSyoLimited.Enabled)
            Assert.True(frm.pnlLimit2.Enabled)
            Assert.False(frm.pnlLimit1.Enabled)
            frm.chkGetSyoMst.Checked = False
            Assert.False(frm.pnlSyoLimited.Enabled)

            ' バーコード規格の説明、読込値からの変更で適用可
            Dim before As String = frm.lblBarCode.Text
            ' Apply is disabled first, so its re-enabling comes from the barcode change alone.
            frm.btnApply.Enabled = False
            frm.cmbBarCode.SelectedIndex = SettingsMain.Barcode.JAN
            Assert.NotEqual(before, frm.lblBarCode.Text)
            Assert.True(frm.btnApply.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MenuOpensTheDialogAsChildOfTheMainWindowAndStatusGoesToItsStrip()
        TestEnv.NewSettings()
        Using main As New frmMain
            main.Show()
            main.mnuSettingsOpen.PerformClick()
            Application.DoEvents()
            Dim frm As frmSettings = main.MdiChildren.OfType(Of frmSettings)().Single()
            Assert.Same(main, frm.ParentForm)
            ' Passing the dialog's parent routes the status text to the main window's label.
            MenuUtil.StatusToolStrip("検索中", True, frm.ParentForm, False)
            Assert.Equal("検索中", main.lblStatus.Text)
            main.Close()
        End Using
    End Sub

End Class
