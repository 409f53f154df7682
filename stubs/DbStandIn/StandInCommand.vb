' Stand-in (not the real product): command of the Jet / SQL Server stand-in. Translates the SQL
' (SqlTranslator), binds the ? parameters in order (T-SQL @name ones by name) and runs it on SQLite.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class StandInCommand
    Inherits DbCommand

    Private ReadOnly params As SqliteParameterCollection = New SqliteCommand().Parameters

    Public Overrides Property CommandText As String = ""
    ''' <summary>
    ''' CommandTimeout is kept but never passed to the SQLite command, unlike SqlCommand, which
    ''' aborts after it.
    ''' </summary>
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    Protected Overrides Property DbConnection As DbConnection
    Protected Overrides Property DbTransaction As DbTransaction

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return params
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqliteParameter
    End Function

    ''' <summary>訳した SQL と、? の数だけ先頭から順に渡すパラメータで SQLite のコマンドを作る（余りは使わない）</summary>
    Private Function Build() As SqliteCommand
        Dim conn As StandInConnection = DirectCast(DbConnection, StandInConnection)
        Dim sql As String = SqlTranslator.Translate(CommandText, conn)
        Dim cmd As SqliteCommand = conn.Inner.CreateCommand()
        cmd.Transaction = TryCast(DbTransaction, SqliteTransaction)
        Dim sb As New StringBuilder
        Dim inLiteral As Boolean = False
        Dim n As Integer = 0
        For Each c As Char In sql
            If c = "'"c Then inLiteral = Not inLiteral
            If c = "?"c AndAlso Not inLiteral Then
                If n >= params.Count Then Throw New InvalidOperationException("パラメータの値が足りません。")
                n += 1
                sb.Append("@p" & n)
                cmd.Parameters.Add(New SqliteParameter("@p" & n, ToStored(params(n - 1).Value)))
            Else
                sb.Append(c)
            End If
        Next
        ' T-SQL の @名前 のパラメータは、SQL に現れるものを名前のまま渡す
        For Each p As SqliteParameter In params
            If Regex.IsMatch(sql, Regex.Escape(p.ParameterName) & "(?!\w)") Then cmd.Parameters.Add(New SqliteParameter(p.ParameterName, ToStored(p.Value)))
        Next
        cmd.CommandText = sb.ToString()
        Return cmd
    End Function

    ''' <summary>日付は 'yyyy-MM-dd HH:mm:ss' の文字列、金額は実数で保存する</summary>
    Private Shared Function ToStored(ByVal v As Object) As Object
        If TypeOf v Is Date Then Return DirectCast(v, Date).ToString(SqlTranslator.DateFormat, CultureInfo.InvariantCulture)
        If TypeOf v Is Decimal Then Return Convert.ToDouble(v)
        Return If(v, DBNull.Value)
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Return Build().ExecuteReader(behavior)
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Using cmd As SqliteCommand = Build()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Using cmd As SqliteCommand = Build()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Cancel does nothing here, unlike the public command classes, which try to stop a running
    ''' command.
    ''' </summary>
    Public Overrides Sub Cancel()
    End Sub

    ''' <summary>
    ''' Prepare does nothing; each Execute translates and builds a new SQLite command anyway.
    ''' </summary>
    Public Overrides Sub Prepare()
    End Sub

End Class
