' Loads one MST_TANTO row by its code through a Jet database opened in the constructor, copying
' its code, name and update date into the properties. Read returns False for a Nothing code or no
' match, and Dispose closes the database only once.
Imports System.Data.OleDb

Public Class Manager
    Implements IDisposable

    Private db As DbInterface
    Private dbPath As String = Common.SettingsMain.Setting.DBFolder + CommonValue.DbLinkName

    Protected Friend Property Code As Integer = 0
    Protected Friend Property Name1 As String = String.Empty
    Protected Friend Property EditDate As Date? = Nothing

    Public Function Read(Code As String) As Boolean
        ' Single quotes are doubled so a code such as O'Neil stays one SQL literal, 'O''Neil'.
        Dim sql As String = "SELECT * FROM MST_TANTO " & _
            "WHERE " & _
                "コード='" & Replace(Code, "'", "''") & "'"

        If Code Is Nothing Then
            Return False
        End If

        ' On no match the properties keep their earlier values.
        If db.QueryAndRead(sql) Then
            Me.Code = db.GetInt32("コード")
            Me.Name1 = db.GetValue("名称")
            Me.EditDate = db.GetDate("更新日")
            Return True
        End If
        Return False
    End Function

    Public Sub New()
        db = New JetDbAccess(dbPath)
    End Sub


#Region " IDisposable Support "

    ' 重複する呼び出しを検出するには
    Private disposedValue As Boolean = False

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                db.CloseAndDispose()
            End If
        End If
        ' With the flag set, a second Dispose call skips CloseAndDispose.
        Me.disposedValue = True
    End Sub

#End Region

#Region " IDisposable Support "
    ' Visual Basic によって追加されたコードは、破棄可能パターンを正しく実装するために
    ' 必要です。
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。上の Dispose(ByVal disposing As Boolean) にクリーンアップ コードを記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
