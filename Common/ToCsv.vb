Imports System.IO
Imports System.Text

''' <summary>
''' DataTable を CSV ファイル（Shift_JIS、カンマ区切り、見出し行なし）に書き出す。
''' </summary>
Public Class ToCsv
    Implements IDisposable

    Private ReadOnly writer As StreamWriter

    Public Sub New(ByVal path As String)
        ' False overwrites an existing file instead of appending. Rows are encoded in code page
        ' 932.
        writer = New StreamWriter(path, False, Encoding.GetEncoding(932))
    End Sub

    ''' <summary>全行を書き出す。カンマ・引用符・改行を含む値は引用符で囲む</summary>
    Public Sub Put(ByVal dt As DataTable)
        For Each row As DataRow In dt.Rows
            Dim fields As New List(Of String)
            For Each v As Object In row.ItemArray
                ' Convert.ToString turns DBNull and Nothing into an empty field.
                Dim s As String = Convert.ToString(v)
                If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                    ' Inner quotes are doubled and the field is wrapped in quotes, so the value
                    ' a"b,c is written as "a""b,c".
                    s = """" & s.Replace("""", """""") & """"
                End If
                fields.Add(s)
            Next
            writer.WriteLine(String.Join(",", fields))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The file is flushed and closed only here, so rows written by Put may not reach the disk
        ' until Dispose.
        writer.Dispose()
    End Sub

End Class
