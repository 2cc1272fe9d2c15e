' Builds a Telerik report entirely in code and shows it in the page's report viewer on the first
' request. GetData supplies an in-memory two-column table. GenerateReport sets up a Letter-size
' report with one detail section holding a Table bound to that data. The table gets one column per
' data column, each with a header showing the column name and a body cell bound to that field.
Imports System.Data
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.ReportViewer.WebForms

Public Class WebForm1
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Postbacks skip building the report again.
        If Me.IsPostBack = False Then
            ' The source wraps the report object built in memory.
            Dim reportSource As New Telerik.Reporting.InstanceReportSource()
            reportSource.ReportDocument = GenerateReport()
            ReportViewer1.ReportSource = reportSource
        End If

    End Sub

    Public Function GetData() As DataTable
        Dim table As New DataTable()
        table.Columns.Add("col1")
        table.Columns.Add("col2")

        ' Columns were added without a type, so they default to String and these numbers are
        ' stored as text.
        table.Rows.Add(1, 3)
        table.Rows.Add(4, 6)
        table.Rows.Add(2, 5)
        table.Rows.Add(4, 7)
        Return table
    End Function

    Public Function GenerateReport() As Telerik.Reporting.Report


        Dim report As New Telerik.Reporting.Report()
        report.Name = "Report1"
        report.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Inch(1), Telerik.Reporting.Drawing.Unit.Inch(1), Telerik.Reporting.Drawing.Unit.Inch(1), Telerik.Reporting.Drawing.Unit.Inch(1))
        report.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ' With 1-inch left and right margins, 1 + 6 + 1 = 8 inches fits inside Letter's 8.5-inch
        ' width.
        report.Width = Telerik.Reporting.Drawing.Unit.Inch(6)

        Dim detailSection As New Telerik.Reporting.DetailSection()
        detailSection.Height = Unit.Inch(1)
        detailSection.Name = "DetailSection"

        report.Items.AddRange(New ReportItemBase() {detailSection})

        Dim table As New Telerik.Reporting.Table()
        table.Location = New Drawing.PointU(Unit.Inch(0), Unit.Inch(0))
        table.Name = "Table1"
        table.Size = New Drawing.SizeU(Unit.Inch(4), Unit.Inch(1))

        Dim dataTable As DataTable = GetData()

        table.DataSource = dataTable


        Dim rowGroup As New Telerik.Reporting.TableGroup()
        ' A grouping with no expression makes this the detail group, so the body row repeats once
        ' per record, giving four rows here.
        rowGroup.Groupings.Add(New Telerik.Reporting.Grouping(Nothing))
        rowGroup.Name = "DetailRowGroup"
        table.RowGroups.Add(rowGroup)


        Dim tableBodyRow As New Telerik.Reporting.TableBodyRow(Unit.Inch(0.5))
        table.Body.Rows.Add(tableBodyRow)

        ' With two data columns, i runs 0 and 1, which makes two 2-inch columns matching the
        ' table's 4-inch width.
        For i As Integer = 0 To dataTable.Columns.Count - 1
            Dim tableBodyColumn As New Telerik.Reporting.TableBodyColumn(Unit.Inch(2))
            table.Body.Columns.Add(tableBodyColumn)

            Dim colGroup As New Telerik.Reporting.TableGroup()
            table.ColumnGroups.Add(colGroup)

            Dim headerTextBox As New Telerik.Reporting.TextBox()
            headerTextBox.Name = "headerTextBox" + i.ToString()
            headerTextBox.Size = New Drawing.SizeU(Unit.Inch(2), Unit.Inch(0.5))
            headerTextBox.Value = dataTable.Columns(i).ColumnName
            ' The column group's item is the header cell shown above that column.
            colGroup.ReportItem = headerTextBox

            Dim detailRowTextBox As New Telerik.Reporting.TextBox()
            detailRowTextBox.Name = "detailRowTextBox" + i.ToString()
            detailRowTextBox.Size = New Drawing.SizeU(Unit.Inch(2), Unit.Inch(0.5))
            ' For col1 this yields "= Fields.[col1]", and the brackets keep names containing
            ' spaces valid.
            detailRowTextBox.Value = "= Fields.[" + dataTable.Columns(i).ColumnName + "]"
            table.Body.SetCellContent(0, i, detailRowTextBox)

            table.Items.AddRange(New Telerik.Reporting.ReportItemBase() {headerTextBox, detailRowTextBox})
        Next i

        ' The report itself has no data source; only the table is bound to the rows.
        detailSection.Items.AddRange(New Telerik.Reporting.ReportItemBase() {table})

        Return report

    End Function
End Class
