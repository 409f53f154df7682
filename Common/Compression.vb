Imports Ionic.Zip
Imports Ionic.Zlib

''' <summary>
''' ファイルをzip形式で圧縮する
''' </summary>
''' <remarks></remarks>
Public Class Compression
    Implements IDisposable


    ''' <summary>zipファイル</summary>
    Private Zip As Ionic.Zip.ZipFile


   
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="CompLv"></param> 
    ''' <remarks></remarks>
    Public Sub New(ByVal CompLv As Ionic.Zlib.CompressionLevel)

        'zipファイル指示
        Zip = New Ionic.Zip.ZipFile(System.Text.Encoding.GetEncoding(932))

        '圧縮レベル設定
        ' The level comes from the caller.
        Zip.CompressionLevel = CompLv           '圧縮レベル

    End Sub

    ''' <summary>
    ''' 圧縮ファイル追加
    ''' </summary>
    ''' <param name="AddFilePath"></param>
    ''' <remarks></remarks>
    Public Sub AddFile(ByVal AddFilePath As String)

        ' An empty directory path stores the file at the zip root and drops its folders. Two files
        ' with the same name from different folders therefore map to the same entry name.
        Zip.AddFile(AddFilePath, "")

    End Sub

    ''' <summary>
    ''' 圧縮実行
    ''' </summary>
    ''' <param name="SavePath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CompZip(ByRef SavePath As String) As Boolean


        ' The check is case-sensitive: "out" becomes "out.zip", but "out.ZIP" becomes
        ' "out.ZIP.zip". SavePath is ByRef, so the caller sees the final path.
        If SavePath.EndsWith(".zip") = False Then
            SavePath = SavePath + ".zip"
        End If


        Zip.Save(SavePath)
        Return True

    End Function


    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable に含まれています
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes repeated Dispose calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then

                Zip.Dispose()
                Zip = Nothing

            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なモデルを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
