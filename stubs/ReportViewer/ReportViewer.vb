' Stand-in for the report viewer (Microsoft.Reporting.WinForms), which no package serves here.
' It renders no report layout: RefreshReport shows the rows of each data source it was given,
' read-only, one tab a data source, so that what a report was computed from can be seen.
Imports System.Collections.ObjectModel
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
        Public Property ReportEmbeddedResource As String
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Public ReadOnly Property Pages As New TabControl With {.Dock = DockStyle.Fill}
        Public Property ShowBackButton As Boolean = True
        Public Property ShowFindControls As Boolean = True
        Public Property ShowPrintButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowStopButton As Boolean = True
        Public Property ShowPromptAreaButton As Boolean = True

        Public Sub New()
            Controls.Add(Pages)
        End Sub

        Public Sub RefreshReport()
            Pages.TabPages.Clear()
            For Each xSource As ReportDataSource In LocalReport.DataSources
                Dim xPage As New TabPage(xSource.Name)
                Dim xGrid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
                xPage.Controls.Add(xGrid)
                Pages.TabPages.Add(xPage)
                xGrid.DataSource = xSource.Value
            Next
        End Sub
    End Class

End Namespace
