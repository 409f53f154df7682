''' <summary>
''' 印刷プレビュー。RptPrint が Viewer1.Document にレポートの Document を渡して ShowDialog する。
''' </summary>
Public Class frmRptPreview

End Class
