Imports System.IO
Imports Report

''' <summary>
''' RptPrint: each layout printed to the stand-in printer's folder, the empty table, the preview.
''' </summary>
Public Class ReportTests

    Private Shared Function TwoRows() As DataTable
        ' Two rows with a text and an integer column. Every layout is expected to print the header
        ' line and one line per row.
        Dim dt As New DataTable
        dt.Columns.Add("商品コード")
        dt.Columns.Add("数量", GetType(Integer))
        dt.Rows.Add("A001", 3)
        dt.Rows.Add("B002", 5)
        Return dt
    End Function

    ''' <summary>Points the stand-in printer at a new folder and turns the print dialog off.</summary>
    Private Shared Function NewPrinterFolder() As String
        TestEnv.NewSettings().PrtDialog = False
        ' The GUID keeps each test's pages apart. The folder is not created here, so its absence
        ' later means nothing was printed.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "HvmTests", Guid.NewGuid().ToString("N"), "Printer")
        Environment.SetEnvironmentVariable(DataDynamics.ActiveReports.Document.PrinterFolderVariable, folder)
        Return folder
    End Function

    <Theory>
    <InlineData(RptPrint.PrintInfo.HtUriage, "Rpt_Uriage")>
    <InlineData(RptPrint.PrintInfo.HtShiire, "Rpt_Shiire")>
    <InlineData(RptPrint.PrintInfo.HtFurikae, "Rpt_Furikae")>
    <InlineData(RptPrint.PrintInfo.HtTana, "Rpt_Tana")>
    <InlineData(RptPrint.PrintInfo.HtItaku, "Rpt_Itaku")>
    <InlineData(RptPrint.PrintInfo.ItakuNouhin, "Rpt_ItakuNouhin")>
    <InlineData(RptPrint.PrintInfo.ItakuNouhinList, "Rpt_ItakuNouhinList")>
    <InlineData(RptPrint.PrintInfo.ItakuMeiList, "Rpt_ItakuMeiList")>
    <InlineData(RptPrint.PrintInfo.Barcode1, "Rpt_Barcode")>
    <InlineData(RptPrint.PrintInfo.Barcode2, "Rpt_LabelBarcode")>
    <InlineData(RptPrint.PrintInfo.BarcodeLabel3, "Rpt_LabelBarcode3")>
    <InlineData(RptPrint.PrintInfo.BarcodeLabel5, "Rpt_LabelBarcode5")>
    <InlineData(RptPrint.PrintInfo.BarcodeList, "Rpt_BarCodeA4")>
    Public Sub EachLayoutPrintsOnePageOfTheRows(info As RptPrint.PrintInfo, layout As String)
        Dim folder As String = NewPrinterFolder()
        Using rpt As New RptPrint(info)
            rpt.DataTableSource = TwoRows()
            Assert.True(rpt.Print())
        End Using
        ' Exactly one page file is expected. It holds the layout name, the header joined with " |
        ' ", and one line per row.
        Dim page As String = Assert.Single(Directory.GetFiles(folder))
        Assert.Equal({layout, "商品コード | 数量", "A001 | 3", "B002 | 5"}, File.ReadAllLines(page))
    End Sub

    <Fact>
    Public Sub EmptyTablePrintsNothing()
        Dim folder As String = NewPrinterFolder()
        Using rpt As New RptPrint(RptPrint.PrintInfo.HtUriage)
            ' Clone copies the columns without rows, so Print returns False and no folder appears.
            rpt.DataTableSource = TwoRows().Clone()
            Assert.False(rpt.Print())
        End Using
        Assert.False(Directory.Exists(folder))
    End Sub

    <Fact>
    Public Sub PreviewShowsTheRowsInFrmRptPreview()
        Dim folder As String = NewPrinterFolder()
        Dim shown As DataDynamics.ActiveReports.Document = Nothing
        ' The timer ticks on the UI thread every 200 ms. Once the preview form is visible, it
        ' keeps the viewer's document and closes the form so that Print can return.
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        Dim frm = Application.OpenForms.OfType(Of frmRptPreview)().FirstOrDefault()
                                        If frm Is Nothing OrElse Not frm.Visible Then Return
                                        shown = frm.Viewer1.Document
                                        frm.Close()
                                    End Sub
            closer.Start()
            Using rpt As New RptPrint(RptPrint.PrintInfo.HtShiire, True)
                rpt.DataTableSource = TwoRows()
                Assert.True(rpt.Print())
            End Using
        End Using
        Assert.Equal({"Rpt_Shiire", "商品コード | 数量", "A001 | 3", "B002 | 5"}, Assert.Single(shown.Pages).Lines)
        ' A preview writes no page file to the printer folder.
        Assert.False(Directory.Exists(folder))
    End Sub

End Class
