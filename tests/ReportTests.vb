Public Class ReportTests
    ' Renders the report through the viewer; each table row is given as its cells joined by spaces.
    Private Shared Function Render(report As Telerik.Reporting.Report) As String()
        Dim viewer As New Telerik.ReportViewer.WebForms.ReportViewer()
        viewer.ReportSource = New Telerik.Reporting.InstanceReportSource() With {.ReportDocument = report}
        Dim html As New StringWriter()
        viewer.RenderControl(New System.Web.UI.HtmlTextWriter(html))
        ' The lazy match ends each row at its own closing tag. Cell boundaries then become spaces
        ' and other tags are dropped, so <th>col1</th><th>col2</th> gives "col1 col2".
        Return Regex.Matches(html.ToString(), "<tr>(.*?)</tr>").Cast(Of Match)().Select(
            Function(row) Regex.Replace(Regex.Replace(row.Groups(1).Value, "</t[hd]><t[hd]>", " "), "<[^>]*>", "")).ToArray()
    End Function

    <Fact>
    Public Sub GetDataHoldsTextColumnsAndTheRowsInOrder()
        Dim table = New WebForm1().GetData()
        Assert.Equal({"col1", "col2"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.All(table.Columns.Cast(Of DataColumn), Sub(c) Assert.Equal(GetType(String), c.DataType))
        Assert.Equal({"1 3", "4 6", "2 5", "4 7"}, table.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)))
    End Sub

    <Fact>
    Public Sub GenerateReportShowsTheHeaderAndOneRowPerDataRow()
        Assert.Equal({"col1 col2", "1 3", "4 6", "2 5", "4 7"}, Render(New WebForm1().GenerateReport()))
    End Sub

    <Fact>
    Public Sub TestReport1ShowsItsCsvRowsThenCountAndSum()
        ' The last row is 2, the count of the two CSV rows, then 4, the total of their first
        ' column (1 + 3).
        Assert.Equal({"col1 col2", "1 2", "3 4", "2 4"}, Render(New TestReport1()))
    End Sub
End Class
