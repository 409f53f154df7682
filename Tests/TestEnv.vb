Imports System.IO

''' <summary>
''' Points the program's settings at a fresh folder under the system temp folder, as the start
''' would, so that no test touches the user's own settings.
''' </summary>
Public Module TestEnv

    Public Function NewSettings() As SettingsMain
        Dim root As String = Path.Combine(Path.GetTempPath(), "HvmTests", Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Dim st As SettingsMain = SettingsMain.Setting
        st.SettingsFolder = root & "Settings"
        st.DBFolder = root & "Data" & Path.DirectorySeparatorChar
        st.BkFolder = root & "Bk" & Path.DirectorySeparatorChar
        st.TempFolder = root & "Temp" & Path.DirectorySeparatorChar
        st.OutPutFolder = root & "Output" & Path.DirectorySeparatorChar
        st.HtSendFolder = root & "HtSend" & Path.DirectorySeparatorChar
        st.HtRecvFolder = root & "HtRecv" & Path.DirectorySeparatorChar
        st.HtBkFolder = root & "HtBk" & Path.DirectorySeparatorChar
        st.PosDbFolder = root & "Pos" & Path.DirectorySeparatorChar
        st.PosDataOutPutFolder = root & "PosData" & Path.DirectorySeparatorChar
        st.PosDataBkFolder = root & "PosDataBk" & Path.DirectorySeparatorChar
        st.PosCsvMasterFolder = root & "PosCsv" & Path.DirectorySeparatorChar
        Directory.CreateDirectory(st.SettingsFolder)
        SettingsMain.Save()
        HViceMinister.My.MyApplication.LoadSettings()
        Return SettingsMain.Setting
    End Function

End Module
