' Stand-in for DataDynamics.ActiveReports.Document and its pages (the report renderer).
' The printer is a stand-in too: Print writes each page as a text file into the folder named by
' the environment variable AR_PRINTER_FOLDER (default: ActiveReportsPrinter in the temp folder).
Public Class Document

    Public Const PrinterFolderVariable As String = "AR_PRINTER_FOLDER"

    Public ReadOnly Property Pages As New List(Of Page)

    ''' <summary>The folder the stand-in printer writes to.</summary>
    Public Shared Function PrinterFolder() As String
        Dim folder As String = Environment.GetEnvironmentVariable(PrinterFolderVariable)
        If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Path.GetTempPath(), "ActiveReportsPrinter")
        Return folder
    End Function

    ''' <summary>
    ''' Writes the pages to the printer folder, one file a page. With showPrintDialog a dialog asks
    ''' first and Cancel prints nothing (returns False). Progress and printing thread are not stood in for.
    ''' </summary>
    Public Function Print(ByVal showPrintDialog As Boolean, ByVal showProgress As Boolean, ByVal usePrintingThread As Boolean) As Boolean
        Dim folder As String = PrinterFolder()
        If showPrintDialog AndAlso MessageBox.Show(String.Format("{0} ページを {1} に印刷します。", Pages.Count, folder),
                                                   "印刷", MessageBoxButtons.OKCancel) <> DialogResult.OK Then
            Return False
        End If
        Directory.CreateDirectory(folder)
        Dim job As String = DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff")
        For Each pg As Page In Pages
            File.WriteAllLines(Path.Combine(folder, String.Format("{0}_{1:000}.txt", job, pg.PageNumber)), pg.Lines)
        Next
        Return True
    End Function

End Class

''' <summary>One page: its lines of text, drawn by the Viewer and written by Print.</summary>
Public Class Page

    Public Shared ReadOnly PageSize As New Size(794, 1123)

    Public ReadOnly Property PageNumber As Integer
    Public ReadOnly Property Lines As New List(Of String)

    Public Sub New(ByVal number As Integer)
        _PageNumber = number
    End Sub

    Public Sub Draw(ByVal g As Graphics, ByVal origin As Point, ByVal font As Font)
        g.FillRectangle(Brushes.White, New Rectangle(origin, PageSize))
        g.DrawRectangle(Pens.Gray, New Rectangle(origin, PageSize))
        Dim y As Single = origin.Y + 40
        For Each line As String In Lines
            g.DrawString(line, font, Brushes.Black, origin.X + 40, y)
            y += font.GetHeight(g) + 4
        Next
    End Sub

End Class
