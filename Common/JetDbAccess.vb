Imports System.Configuration
Imports System.Data.Common
Imports System.Data.OleDb

''' <summary>
''' Access(Jet) データベースファイルへのアクセス。
''' プロバイダは App.config の接続文字列 "Jet" の providerName で決まり、
''' 接続文字列の {0} にファイルパスが入る。
''' 失敗時は GetDataTable/ExecuteScalar が Nothing、Execute が -1 を返し、myError に内容が入る。
''' </summary>
Public Class JetDbAccess
    Implements DbInterface, IDisposable

    ''' <summary>
    ''' Parameters and adapters are created from the same factory as the connection, so they always
    ''' match the configured provider.
    ''' </summary>
    Private ReadOnly factory As DbProviderFactory
    Private ReadOnly conn As DbConnection
    Private tran As DbTransaction
    ''' <summary>
    ''' This is set by QueryAndRead and read by the DbInterface getters, so those getters need a
    ''' prior QueryAndRead that returned True.
    ''' </summary>
    Private currentRow As DataRow

    ''' <summary>最後のエラー内容（正常時は空文字）</summary>
    Public Property myError As String = ""

    ''' <summary>? パラメータ（Clear するまで保持され、以後のすべてのコマンドに渡る）</summary>
    Public ReadOnly Property Parameters As New JetParameterList

    ''' <summary>
    ''' The connection is only configured here. It is opened by the first command or
    ''' BeginTransaction and stays open until Dispose.
    ''' </summary>
    Public Sub New(ByVal path As String)
        Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Jet")
        factory = DbProviderFactories.GetFactory(cs.ProviderName)
        conn = factory.CreateConnection()
        conn.ConnectionString = String.Format(cs.ConnectionString, path)
    End Sub

    ''' <summary>接続を開き、パラメータとトランザクションを付けたコマンドを作る</summary>
    Private Function CreateCommand(ByVal sql As String) As DbCommand
        If conn.State <> ConnectionState.Open Then conn.Open()
        Dim cmd As DbCommand = conn.CreateCommand()
        cmd.CommandText = sql
        cmd.Transaction = tran
        ' Every entry in Parameters is attached, in list order, to every command until the list is
        ' cleared. OleDb matches ? placeholders by position, not by name.
        For Each p As JetParameter In Parameters
            Dim dp As DbParameter = factory.CreateParameter()
            dp.ParameterName = p.Name
            ' A Nothing value is sent as DBNull so the provider writes NULL.
            dp.Value = If(p.Value, DBNull.Value)
            ' The generic DbParameter needs a DbType, so the OleDb type is mapped here. Any type
            ' not listed falls back to String.
            Select Case p.Type
                Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp
                    dp.DbType = DbType.DateTime
                Case OleDbType.Integer
                    dp.DbType = DbType.Int32
                Case OleDbType.Double
                    dp.DbType = DbType.Double
                Case OleDbType.Decimal, OleDbType.Currency
                    dp.DbType = DbType.Decimal
                Case OleDbType.Boolean
                    dp.DbType = DbType.Boolean
                Case Else
                    dp.DbType = DbType.String
            End Select
            cmd.Parameters.Add(dp)
        Next
        Return cmd
    End Function

    Public Function GetDataTable(ByVal sql As String) As DataTable
        Return GetDataTable(sql, "")
    End Function

    ''' <summary>SELECT の結果を返す。失敗時は Nothing</summary>
    Public Function GetDataTable(ByVal sql As String, ByVal tableName As String) As DataTable
        myError = ""
        Try
            ' The command and adapter are disposed after each call, but the connection stays open
            ' for the next one.
            Using cmd As DbCommand = CreateCommand(sql)
                Using da As DbDataAdapter = factory.CreateDataAdapter()
                    da.SelectCommand = cmd
                    Dim dt As New DataTable(tableName)
                    da.Fill(dt)
                    Return dt
                End Using
            End Using
        Catch ex As Exception
            myError = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>更新系 SQL を実行し件数を返す（0件も成功）。失敗時は -1</summary>
    Public Function Execute(ByVal sql As String) As Integer
        myError = ""
        Try
            Using cmd As DbCommand = CreateCommand(sql)
                ' ExecuteNonQuery reports -1 for statements with no row count. Math.Max turns that
                ' into 0, so -1 only ever means an exception.
                Return Math.Max(cmd.ExecuteNonQuery(), 0)
            End Using
        Catch ex As Exception
            myError = ex.Message
            Return -1
        End Try
    End Function

    ''' <summary>先頭行先頭列の値を返す。失敗時は Nothing</summary>
    Public Function ExecuteScalar(ByVal sql As String) As Object
        myError = ""
        Try
            Using cmd As DbCommand = CreateCommand(sql)
                ' Nothing also comes back when the query returns no rows, and DBNull comes back
                ' for a NULL value. Check myError to tell an empty result from a failure.
                Return cmd.ExecuteScalar()
            End Using
        Catch ex As Exception
            myError = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>トランザクション開始（以後のコマンドはこの中で実行される）</summary>
    Public Sub BeginTransaction()
        If conn.State <> ConnectionState.Open Then conn.Open()
        tran = conn.BeginTransaction()
    End Sub

    ''' <summary>コミット（トランザクションが無ければ何もしない）</summary>
    Public Sub CommitTransaction()
        If tran Is Nothing Then Return
        tran.Commit()
        ' Clearing tran makes later commands run outside any transaction and turns a second Commit
        ' or Rollback into a no-op.
        tran.Dispose()
        tran = Nothing
    End Sub

    ''' <summary>ロールバック（トランザクションが無ければ何もしない）</summary>
    Public Sub RollbackTransaction()
        If tran Is Nothing Then Return
        tran.Rollback()
        tran.Dispose()
        tran = Nothing
    End Sub

#Region " DbInterface "

    Public Function QueryAndRead(ByVal sql As String) As Boolean Implements DbInterface.QueryAndRead
        Dim dt As DataTable = GetDataTable(sql)
        ' Only the first row is kept. A failed or empty query also resets currentRow to Nothing,
        ' so an earlier row is never read by mistake.
        currentRow = If(dt IsNot Nothing AndAlso dt.Rows.Count > 0, dt.Rows(0), Nothing)
        Return currentRow IsNot Nothing
    End Function

    Public Function GetInt32(ByVal col As String) As Integer Implements DbInterface.GetInt32
        Return Convert.ToInt32(currentRow(col))
    End Function

    Public Function GetValue(ByVal col As String) As String Implements DbInterface.GetValue
        ' Convert.ToString turns DBNull into "", which is how NULL becomes an empty string.
        Return Convert.ToString(currentRow(col))
    End Function

    Public Function GetDate(ByVal col As String) As Date? Implements DbInterface.GetDate
        If IsDBNull(currentRow(col)) Then Return Nothing
        Return Convert.ToDateTime(currentRow(col))
    End Function

    Public Sub CloseAndDispose() Implements DbInterface.CloseAndDispose
        ' conn is ReadOnly, so the instance cannot be used again after this call.
        Dispose()
    End Sub

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Any uncommitted transaction is rolled back before the connection closes.
        RollbackTransaction()
        conn.Dispose()
    End Sub

End Class

''' <summary>JetDbAccess の ? パラメータ一覧（追加順に渡る）</summary>
Public Class JetParameterList
    Inherits List(Of JetParameter)

    ''' <summary>
    ''' The new parameter is returned so the caller can set its Value in the same statement, for
    ''' example Add(name, type).Value = code.
    ''' </summary>
    Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As JetParameter
        Dim p As New JetParameter With {.Name = name, .Type = type}
        MyBase.Add(p)
        Return p
    End Function

End Class

''' <summary>JetDbAccess の ? パラメータ</summary>
Public Class JetParameter
    Public Property Name As String
    Public Property Type As OleDbType
    Public Property Value As Object
End Class
