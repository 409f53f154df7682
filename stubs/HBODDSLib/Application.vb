' Stand-in for the accounting package's COM application object (HBODDSLib.Application). The
' package is a host program that can't run here; this plain class holds only the members HbOdds
' calls and works on the same SQLite catalog file as the SQL Server stand-in (stubs/DbStandIn).
' Its settings come from the running program's appSettings (HostSettings).
Imports System.Configuration
Imports System.IO
Imports Mono.Data.Sqlite

Namespace HBODDSLib

    ''' <summary>
    ''' The stand-in's settings, read once from appSettings; tests may set them directly.
    ''' </summary>
    Public NotInheritable Class HostSettings
        ''' <summary>Data path SelectData hands back; empty means the user cancels the selection.</summary>
        Public Shared DataPath As String = Environment.ExpandEnvironmentVariables(If(ConfigurationManager.AppSettings("HbStandIn.DataPath"), ""))
        Public Shared ServerName As String = If(ConfigurationManager.AppSettings("HbStandIn.ServerName"), "localhost")
        Public Shared AuthenticationMode As Integer = CInt(If(ConfigurationManager.AppSettings("HbStandIn.AuthenticationMode"), "0"))
        ''' <summary>
        ''' The catalog file of a data path, where the SQL Server stand-in keeps that catalog: the package
        ''' names its catalog "HB" + file name + "_" + extension.
        ''' </summary>
        Public Shared Function CatalogFile(ByVal dataPath As String) As String
            Return DbStandIn.StandInSettings.CatalogPath("HB" & Path.GetFileNameWithoutExtension(dataPath) & "_" & Path.GetExtension(dataPath).Replace(".", ""))
        End Function
    End Class

    Public Class Application
        Public strServerName As String = HostSettings.ServerName
        Public lAuthenticationMode As Integer = HostSettings.AuthenticationMode
        Public lUseCurrentUserLogin As Integer
        Public lDaijinMode As Integer
        Private _user As String
        Friend Db As Catalog
        Public Zichi, Zai, Sho, Uriden, Nyuden As Object

        Public Sub SetLoginInfo(ByVal user As String, ByVal password As String)
            _user = user
        End Sub

        ''' <summary>Company selection: returns 1 with the path of the stand-in setting, 0 (cancel) when none is set.</summary>
        Public Function SelectData(ByRef path As String) As Integer
            If String.IsNullOrEmpty(HostSettings.DataPath) Then Return 0
            path = HostSettings.DataPath
            Return 1
        End Function

        ''' <summary>Opens the data set's catalog; a missing catalog file is created from catalog.sql.</summary>
        Public Sub SetCurrentData(ByVal path As String)
            If Db IsNot Nothing Then Db.Close()
            Db = New Catalog(HostSettings.CatalogFile(path))
            ' One object of each kind per data set, as HbOdds reads a lookup's result through the same property.
            Zichi = New HBZICHILib.Zichi(Db)
            Zai = New HBZAILib.Zaiko(Db)
            Sho = New HBSHOLib.Shohin(Db)
            Uriden = New HBDENLib.Denpyo(Db)
            Nyuden = New HBNHDENLib.Nhden(Db)
        End Sub

        Public Sub BeginTransaction()
            Db.Begin()
        End Sub

        Public Sub CommitTransaction()
            Db.Commit()
        End Sub

        Public Sub RollbackTransaction()
            Db.Rollback()
        End Sub

    End Class

    ''' <summary>One open catalog file with its transaction; every object of the application works through it.</summary>
    Friend Class Catalog
        Private ReadOnly _conn As SqliteConnection
        Private _tx As SqliteTransaction

        Sub New(ByVal file As String)
            Dim isNew As Boolean = Not System.IO.File.Exists(file)
            If isNew Then Directory.CreateDirectory(Path.GetDirectoryName(file))
            _conn = New SqliteConnection("Data Source=" & file)
            _conn.Open()
            If isNew Then
                Using s As New StreamReader(GetType(Catalog).Assembly.GetManifestResourceStream("catalog.sql"))
                    Execute(s.ReadToEnd())
                End Using
            End If
        End Sub

        Sub Begin()
            _tx = _conn.BeginTransaction()
        End Sub

        Sub Commit()
            _tx.Commit()
            _tx = Nothing
        End Sub

        Sub Rollback()
            If _tx Is Nothing Then Return
            _tx.Rollback()
            _tx = Nothing
        End Sub

        Sub Close()
            _conn.Close()
        End Sub

        Private Function Command(ByVal sql As String, ByVal values As IList(Of Object)) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, _conn, _tx)
            For i As Integer = 0 To values.Count - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd
        End Function

        Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using cmd = Command(sql, values), r = cmd.ExecuteReader()
                dt.Load(r)
            End Using
            Return dt
        End Function

        Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using cmd = Command(sql, values)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class

End Namespace
