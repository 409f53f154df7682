Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub SettingsSavedThenLoadedKeepTheirValues()
        ' NewSettings puts every folder under a new temp folder, so these saves never touch the
        ' user's settings.
        Dim st As SettingsMain = TestEnv.NewSettings()
        st.InputManagerCode = 42
        st.UriageGet = SettingsMain.DataType.Text
        SettingsMain.Save()
        SettingsHb.Setting.HbSyoLimitKomoku.Add("NM1", "名称１")
        SettingsHb.Save()

        ' The asserts compare against values set before the saves, so they pass only if loading
        ' reads them back.
        HViceMinister.My.MyApplication.LoadSettings()

        Assert.Equal(42, SettingsMain.Setting.InputManagerCode)
        Assert.Equal(SettingsMain.DataType.Text, SettingsMain.Setting.UriageGet)
        Assert.Equal("名称１", SettingsHb.Setting.HbSyoLimitKomoku("NM1"))
        ' Loading also builds the connection values from the folders and creates the POS CSV
        ' master folder.
        Assert.Equal(st.DBFolder & CommonValue.DbLinkName, SettingsMain.Setting.strConnectLink)
        Assert.Equal(st.PosDbFolder, SettingsMain.Setting.strConnectPos)
        Assert.True(Directory.Exists(st.PosCsvMasterFolder))
    End Sub

    <Fact>
    Public Sub SplashAndMainWindowOpenAndClose()
        TestEnv.NewSettings()
        Using splash As New HViceMinister.frmSplashScreen
            splash.Show()
            Application.DoEvents()
            ' The label is looked up inside the form's first child control.
            Assert.StartsWith("Version ", splash.Controls(0).Controls("lblVersion").Text)
        End Using
        Using main As New HViceMinister.frmMain
            main.Show()
            Application.DoEvents()
            main.Close()
        End Using
    End Sub

End Class
