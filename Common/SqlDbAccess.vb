Imports System.Configuration
Imports System.Data.Common

''' <summary>
''' SQL Server へのアクセス（読み取り）。
''' プロバイダは App.config の接続文字列 "SqlServer" の providerName で決まり、
''' 接続文字列は呼び出し側が渡したものを使う。失敗時は Nothing を返し myError に内容が入る。
''' </summary>
Public Class SqlDbAccess
    Implements IDisposable

    Private ReadOnly factory As DbProviderFactory
    Private ReadOnly conn As DbConnection

    ''' <summary>最後のエラー内容（正常時は空文字）</summary>
    Public Property myError As String = ""

    ''' <summary>@名前 のパラメータと値（以後のすべてのコマンドに渡る）</summary>
    Public ReadOnly Property Parameters As New Dictionary(Of String, Object)

    ''' <summary>
    ''' The "SqlServer" config entry supplies only the provider name; the connection string comes
    ''' from the caller.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("SqlServer")
        factory = DbProviderFactories.GetFactory(cs.ProviderName)
        conn = factory.CreateConnection()
        conn.ConnectionString = connectionString
    End Sub

    ''' <summary>SELECT の結果を返す。失敗時は Nothing</summary>
    Public Function GetDataTable(ByVal sql As String, ByVal tableName As String) As DataTable
        myError = ""
        Try
            ' The connection is opened on the first call and kept open until Dispose.
            If conn.State <> ConnectionState.Open Then conn.Open()
            Using cmd As DbCommand = conn.CreateCommand()
                cmd.CommandText = sql
                ' Unlike JetDbAccess, no DbType is set and Nothing is passed as it is, so the
                ' provider infers each parameter's type from its value. Parameters are matched by
                ' name.
                For Each p As KeyValuePair(Of String, Object) In Parameters
                    Dim dp As DbParameter = factory.CreateParameter()
                    dp.ParameterName = p.Key
                    dp.Value = p.Value
                    cmd.Parameters.Add(dp)
                Next
                Using da As DbDataAdapter = factory.CreateDataAdapter()
                    da.SelectCommand = cmd
                    Dim dt As New DataTable(tableName)
                    da.Fill(dt)
                    Return dt
                End Using
            End Using
        Catch ex As Exception
            ' Both Open and query errors land here, so the connection may still be closed when the
            ' next call is made.
            myError = ex.Message
            Return Nothing
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        conn.Dispose()
    End Sub

End Class
