' Stand-in for DataDynamics.ActiveReports.ActiveReport (the report renderer, not to be had here).
' A layout is a class that inherits it. Run lays out the rows of DataSource (a DataTable) as text
' pages: the layout's class name as title, a line of column names, then one line a row.
Public Class ActiveReport

    Private Const RowsPerPage As Integer = 40

    Public Property DataSource As Object
    Public Property UserData As Object
    Public ReadOnly Property Document As New Document

    ''' <summary>The last page made by Run; Nothing before the first run.</summary>
    Public ReadOnly Property CurrentPage As Page

    Public Sub Run()
        Run(True)
    End Sub

    ''' <summary>Makes the pages of Document; the flag changes nothing here.</summary>
    Public Sub Run(ByVal flag As Boolean)
        Document.Pages.Clear()
        _CurrentPage = Nothing
        Dim table As DataTable = TryCast(DataSource, DataTable)
        Dim head As String = ""
        Dim rows As New List(Of String)
        If table IsNot Nothing Then
            head = String.Join(" | ", table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            For Each row As DataRow In table.Rows
                rows.Add(String.Join(" | ", row.ItemArray.Select(Function(v) Convert.ToString(v))))
            Next
        End If
        Dim i As Integer = 0
        Do
            Dim pg As New Page(Document.Pages.Count + 1)
            pg.Lines.Add(Me.GetType().Name)
            pg.Lines.Add(head)
            pg.Lines.AddRange(rows.Skip(i).Take(RowsPerPage))
            Document.Pages.Add(pg)
            _CurrentPage = pg
            i += RowsPerPage
        Loop While i < rows.Count
    End Sub

End Class
