' Wraps an ActiveReports report so that callers can print or preview it from a DataTable. The
' report comes from one of three constructors: it is passed in directly, chosen from the PrintInfo
' enum, or left unassigned. Callers then set DataTableSource, and optionally UserData, before
' calling Print. Print binds both to the report, runs it, and then either sends the document to
' the printer or shows it in a modal preview form.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO.Directory
Imports System.IO.StreamReader
Imports System.IO.FileInfo
Imports DataDynamics.ActiveReports

Public Class RptPrint
    Implements IDisposable

#Region "Declare Class Properties and Class Method"
    Public Enum PrintInfo
        HtUriage = 0
        HtShiire
        HtFurikae
        HtTana
        HtItaku
        ItakuNouhin
        ItakuNouhinList
        ItakuMeiList
        Barcode1
        Barcode2
        BarcodeLabel3
        BarcodeLabel5
        BarcodeList
    End Enum
#End Region

#Region "Constructor"
    Public Sub New(ByVal printObj As DataDynamics.ActiveReports.ActiveReport, Optional ByVal preview As Boolean = False)
        rpt = printObj
        Me.Preview = preview
    End Sub

    ''' <summary>
    ''' Each PrintInfo member has its own case. An integer outside the enum falls to Case Else and
    ''' leaves rpt unassigned.
    ''' </summary>
    Public Sub New(ByVal info As PrintInfo, Optional ByVal preview As Boolean = False)
        Select Case info
            Case PrintInfo.HtUriage
                rpt = New Rpt_Uriage
            Case PrintInfo.HtShiire
                rpt = New Rpt_Shiire
            Case PrintInfo.HtFurikae
                rpt = New Rpt_Furikae
            Case PrintInfo.HtTana
                rpt = New Rpt_Tana
            Case PrintInfo.HtItaku
                rpt = New Rpt_Itaku
            Case PrintInfo.Barcode1
                rpt = New Rpt_Barcode
            Case PrintInfo.BarcodeLabel3
                rpt = New Rpt_LabelBarcode3
            Case PrintInfo.BarcodeLabel5
                rpt = New Rpt_LabelBarcode5
            Case PrintInfo.BarcodeList
                rpt = New Rpt_BarCodeA4
            Case PrintInfo.ItakuNouhin
                rpt = New Rpt_ItakuNouhin
            Case PrintInfo.Barcode2
                rpt = New Rpt_LabelBarcode
            Case PrintInfo.ItakuNouhinList
                rpt = New Rpt_ItakuNouhinList
            Case PrintInfo.ItakuMeiList
                rpt = New Rpt_ItakuMeiList
            Case Else
        End Select
        Me.Preview = preview
    End Sub

    ''' <summary>
    ''' Only the preview flag is set here, so rpt stays unassigned.
    ''' </summary>
    Public Sub New(Optional ByVal preview As Boolean = False)
        Me.Preview = preview
    End Sub
#End Region

#Region "Declare Class Method"
    Public Function Print() As Boolean
        Try
            ' DataTableSource must be set before this call. An empty table returns False without
            ' running the report.
            If DataTableSource.Rows.Count > 0 Then
                rpt.DataSource = DataTableSource
                rpt.UserData = UserData
                If Not Me.Preview Then
                    rpt.Run(False)
                Else
                    rpt.Run()
                End If
                ' A run that produced no page counts as failure, so nothing is printed or shown.
                If rpt.CurrentPage Is Nothing Then
                    Return False
                End If
                If Not Me.Preview Then
                    ' Whether a print dialog appears is taken from the main settings rather than
                    ' from this class.
                    rpt.Document.Print(Common.SettingsMain.Setting.PrtDialog, True, False)
                Else
                    ' The preview form is modal and is disposed as soon as the user closes it.
                    With New frmRptPreview
                        .StartPosition = FormStartPosition.CenterParent
                        .Viewer1.Document = rpt.Document
                        .ShowDialog()
                        .Dispose()
                    End With
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Exceptions go to the caller. False only signals empty data or an empty report.
            Throw ex
        End Try
    End Function
#End Region
#Region "Declare Class Properties"
    Public Property UserData As Object
    Public Property DataTableSource As DataTable
    Public Property Preview As Boolean
    ''' <summary>
    ''' Assigned by the constructors and used only by Print.
    ''' </summary>
    Private rpt As DataDynamics.ActiveReports.ActiveReport
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

#End Region

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released yet. The flag only makes repeated calls skip this block.
        If Not Me.disposedValue Then

            '■Dispose my local resources.

            '■Finally, try to release unmanage resources.

        End If
        Me.disposedValue = True
    End Sub

    '■This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Finalization is suppressed because cleanup has already run through Dispose(True).
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
