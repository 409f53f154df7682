Imports System.IO

Namespace My

    ''' <summary>
    ''' 起動処理：メイン画面の前にフォルダ作成・設定読込・接続先設定を行う
    ''' </summary>
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the startup form is created, so frmMain_Load can already show the version
        ''' stored here in its title.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            CommonValue.ApplicationVersion = My.Application.Info.Version.ToString()
            LoadSettings()
        End Sub

        ''' <summary>
        ''' 設定フォルダを作成して各設定を読込み、設定が示すフォルダと接続先を用意する
        ''' </summary>
        Friend Shared Sub LoadSettings()
            ' Uses SettingsFolder as it stands before SettingsMain.Load, so the loads below have a
            ' folder to work in.
            Directory.CreateDirectory(SettingsMain.Setting.SettingsFolder)
            SettingsMain.Load()
            SettingsHb.Load()
            SettingsHbUser.Load()
            SettingsHbVer.Load()
            HbMstLastDate.Load()

            Dim st As SettingsMain = SettingsMain.Setting
            ' CreateDirectory does nothing for a folder that already exists, so this loop can run
            ' on every start; SettingsFolder is repeated because the loaded value may differ from
            ' the one used above.
            For Each folder As String In New String() {st.SettingsFolder, st.DBFolder, st.BkFolder, st.TempFolder, st.OutPutFolder,
                                                      st.HtSendFolder, st.HtRecvFolder, st.HtBkFolder,
                                                      st.PosDataOutPutFolder, st.PosDataBkFolder, st.PosCsvMasterFolder}
                Directory.CreateDirectory(folder)
            Next
            ' Runs last because every path it builds comes from the folders just loaded.
            SetConnections()
        End Sub

        ''' <summary>
        ''' 接続先を設定のフォルダに合わせる（起動時と、環境設定の保存時）
        ''' </summary>
        Friend Shared Sub SetConnections()
            Dim st As SettingsMain = SettingsMain.Setting
            ' Plain concatenation, so DBFolder must end with a path separator or the file name
            ' joins onto the last folder name.
            st.strConnectLink = st.DBFolder & CommonValue.DbLinkName
            st.strConnectMaster = st.DBFolder & CommonValue.DbMstName
            st.strConnectData = st.DBFolder & CommonValue.DbDataName
            st.strConnectLog = st.DBFolder & CommonValue.DbLogName
            st.strConnectTmp = st.DBFolder & CommonValue.DbTmpName
            ' PosDbFolder is used as is, with no file name appended.
            st.strConnectPos = st.PosDbFolder
        End Sub

    End Class

End Namespace
