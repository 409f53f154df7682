' Stand-in (not the real product): ADO.NET provider factory that replaces Microsoft Jet (Access .dat
' files) and SQL Server on this machine by SQLite files, through Mono.Data.Sqlite.
' Registered by the stand-in run's config under the invariant name "DbStandIn".
Imports System.Configuration
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Public NotInheritable Class StandInFactory
    Inherits DbProviderFactory

    ''' <summary>DbProviderFactories が読むインスタンス</summary>
    Public Shared ReadOnly Instance As New StandInFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New StandInConnection
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New SqliteParameter
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New StandInDataAdapter
    End Function

End Class

''' <summary>SelectCommand の結果で DataTable を埋めるだけのアダプタ</summary>
Public Class StandInDataAdapter
    Inherits DbDataAdapter
End Class

''' <summary>
''' スタンドインの設定（config の appSettings、または実行時に代入）と、SQLite ファイルの用意
''' </summary>
Public NotInheritable Class StandInSettings

    ''' <summary>スキーマスクリプト（&lt;ファイル名またはカタログ名&gt;.sql）のフォルダ：プログラムのフォルダ</summary>
    Public Shared ReadOnly SchemaFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>ネットワーク共有（\\サーバー\共有\...）の代わりにこのマシンで使うフォルダ</summary>
    Public Shared Property ShareFolder As String = Environment.ExpandEnvironmentVariables(
        If(ConfigurationManager.AppSettings("DbStandIn.ShareFolder"), Path.Combine(Path.GetTempPath(), "DbStandIn", "Shares")))

    ''' <summary>SQL Server のカタログ（1カタログ1ファイル）を置くフォルダ</summary>
    Public Shared Property SqlServerFolder As String = Environment.ExpandEnvironmentVariables(
        If(ConfigurationManager.AppSettings("DbStandIn.SqlServerFolder"), Path.Combine(Path.GetTempPath(), "DbStandIn", "SqlServer")))

    ''' <summary>カタログ名の SQLite ファイルのパス</summary>
    Public Shared Function CatalogPath(ByVal catalog As String) As String
        Return Path.Combine(SqlServerFolder, catalog & ".sqlite")
    End Function

    ''' <summary>
    ''' Windows 形式のパス（\ 区切り）をこのマシンの形式にする。共有（\\サーバー\共有\...）は ShareFolder の下のフォルダになる
    ''' </summary>
    Public Shared Function LocalPath(ByVal p As String) As String
        p = p.Trim()
        If p.StartsWith("\\") Then p = Path.Combine(ShareFolder, p.TrimStart("\"c))
        Return p.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>
    ''' ファイルが無ければ、同じ名前のスキーマスクリプト（PcSys.dat なら PcSys.sql）から作る
    ''' </summary>
    Public Shared Sub EnsureFile(ByVal file As String)
        If IO.File.Exists(file) Then Return
        Dim script As String = Path.Combine(SchemaFolder, Path.GetFileNameWithoutExtension(file) & ".sql")
        If Not IO.File.Exists(script) Then
            Throw New FileNotFoundException("ファイルが見つかりません: " & file & "（スキーマ " & script & " もありません）", file)
        End If
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(file)))
        Try
            Using conn As New SqliteConnection("Data Source=" & file & ";Version=3;")
                conn.Open()
                Using cmd As SqliteCommand = conn.CreateCommand()
                    cmd.CommandText = SqlTranslator.Translate(IO.File.ReadAllText(script), Nothing)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch
            SqliteConnection.ClearAllPools()
            IO.File.Delete(file)
            Throw
        End Try
    End Sub

End Class
