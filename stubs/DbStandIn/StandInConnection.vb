' Stand-in (not the real product): connection of the Jet / SQL Server stand-in. A Jet "Data Source"
' is one SQLite file at that path; a SQL Server "Initial Catalog" is one SQLite file in
' StandInSettings.SqlServerFolder. Missing files are created from their schema script.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Public Class StandInConnection
    Inherits DbConnection

    Private _connectionString As String = ""
    Private attached As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>実体の SQLite 接続</summary>
    Friend Property Inner As SqliteConnection

    Public Overrides Property ConnectionString As String
        Get
            Return _connectionString
        End Get
        Set(value As String)
            ' The string is stored unchecked, unlike SqlConnection and OleDbConnection, which
            ' throw ArgumentException on a malformed one.
            _connectionString = value
        End Set
    End Property

    ''' <summary>接続文字列の値（キーは前後の空白を無視、大文字小文字を区別しない）</summary>
    Private Function Value(ByVal key As String) As String
        For Each part As String In _connectionString.Split(";"c)
            Dim i As Integer = part.IndexOf("="c)
            If i > 0 AndAlso String.Equals(part.Substring(0, i).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                Return part.Substring(i + 1).Trim()
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>この接続が開く SQLite ファイル</summary>
    Public ReadOnly Property FilePath As String
        Get
            Dim catalog As String = Value("Initial Catalog")
            If Not String.IsNullOrEmpty(catalog) Then Return StandInSettings.CatalogPath(catalog)
            Return StandInSettings.LocalPath(Value("Data Source"))
        End Get
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return If(Value("Initial Catalog"), "")
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return FilePath
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "SQLite stand-in"
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
        End Get
    End Property

    ''' <summary>
    ''' A second Open replaces Inner instead of throwing InvalidOperationException as the public
    ''' connections do.
    ''' </summary>
    Public Overrides Sub Open()
        Dim file As String = FilePath
        StandInSettings.EnsureFile(file)
        SqlTranslator.RegisterFunctions()
        Inner = New SqliteConnection("Data Source=" & file & ";Version=3;")
        Inner.Open()
        '削除の連鎖など、Jet のリレーションシップのとおりにする
        Using cmd As SqliteCommand = Inner.CreateCommand()
            cmd.CommandText = "PRAGMA foreign_keys = ON"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Overrides Sub Close()
        If Inner IsNot Nothing Then
            Inner.Dispose()
            Inner = Nothing
        End If
        attached.Clear()
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
        ' Always throws, unlike SqlConnection, which switches to the named database.
        Throw New NotSupportedException()
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        ' The isolation level is ignored, unlike SqlConnection, which honors it.
        Return Inner.BeginTransaction()
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New StandInCommand With {.Connection = Me}
    End Function

    ''' <summary>[path].[table] の別ファイルを ATTACH し、その別名を返す（無ければスキーマから作る）</summary>
    Friend Function Attach(ByVal path As String) As String
        Dim file As String = StandInSettings.LocalPath(path)
        Dim name As String = Nothing
        If Not attached.TryGetValue(file, name) Then
            StandInSettings.EnsureFile(file)
            name = "db" & (attached.Count + 1)
            Using cmd As SqliteCommand = Inner.CreateCommand()
                cmd.CommandText = "ATTACH DATABASE @f AS " & name
                cmd.Parameters.Add(New SqliteParameter("@f", file))
                cmd.ExecuteNonQuery()
            End Using
            attached.Add(file, name)
        End If
        Return name
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Close()
        MyBase.Dispose(disposing)
    End Sub

End Class
