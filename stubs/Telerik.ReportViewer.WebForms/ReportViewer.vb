' Stand-in for the reporting library's web report viewer (see README.md): it renders the tables of
' the report of its InstanceReportSource as HTML tables, computed from what the report holds.
Public Class ReportViewer
    Inherits WebControls.WebControl

    ''' <summary>
    ''' An expression other than a field, or Count or Sum of a field, throws in this stub, while the
    ''' library evaluates a far wider expression language.
    ''' </summary>
    Private Const FieldPattern As String = "Fields\.(?:\[(?<name>[^\]]*)\]|(?<name>\w+))"
    ' "= Fields.name", "= Fields.[name]", "=Count(Fields.name)" and "=Sum(Fields.name)".
    Private Shared ReadOnly Expression As New Regex(
        "^=\s*(?:(?<function>Count|Sum)\(\s*" & FieldPattern & "\s*\)|" & FieldPattern & ")\s*$")
    Private source As ReportSource

    ' The page builds its report only when it is not posted back, so the viewer keeps the source
    ' in the session and shows it again on a postback.
    Public Property ReportSource As ReportSource
        Get
            If source Is Nothing AndAlso Context?.Session IsNot Nothing Then source = Context.Session(SessionKey)
            Return source
        End Get
        Set(value As ReportSource)
            source = value
            If Context?.Session IsNot Nothing Then Context.Session(SessionKey) = value
        End Set
    End Property

    Private ReadOnly Property SessionKey As String
        Get
            Return "ReportSource:" & UniqueID
        End Get
    End Property

    Protected Overrides Sub Render(writer As HtmlTextWriter)
        Dim instance = TryCast(ReportSource, InstanceReportSource)
        If instance Is Nothing Then Return
        ' Only Table items placed directly in a section are drawn, with no paging, styles or
        ' sizes, whereas the library's viewer renders every item of the report.
        For Each section In instance.ReportDocument.Items
            For Each item In section.Items
                If TypeOf item Is Table Then RenderTable(writer, item)
            Next
        Next
    End Sub

    Private Shared Sub RenderTable(writer As HtmlTextWriter, table As Table)
        Dim records = ReadRecords(table.DataSource)
        writer.Write("<table><tr>")
        For Each group In table.ColumnGroups
            RenderCell(writer, "th", group.ReportItem, Nothing, records)
        Next
        writer.Write("</tr>")
        For row = 0 To table.RowGroups.Count - 1
            ' A grouping on Nothing makes the detail group: one row per record; else one row.
            Dim detail = table.RowGroups(row).Groupings.Exists(Function(g) g.Expression Is Nothing)
            ' A row group grouped on an expression gives a single row here, not one row per
            ' distinct value as the library produces.
            For Each record In If(detail, records, New List(Of Dictionary(Of String, String)) From {Nothing})
                writer.Write("<tr>")
                For column = 0 To table.Body.Columns.Count - 1
                    RenderCell(writer, "td", table.Body.GetCellContent(row, column), record, records)
                Next
                writer.Write("</tr>")
            Next
        Next
        writer.Write("</table>")
    End Sub

    Private Shared Sub RenderCell(writer As HtmlTextWriter, tag As String, item As ReportItem,
                                  record As Dictionary(Of String, String), records As List(Of Dictionary(Of String, String)))
        writer.Write("<" & tag & ">")
        If TypeOf item Is TextBox Then writer.WriteEncodedText(Evaluate(CType(item, TextBox).Value, record, records))
        writer.Write("</" & tag & ">")
    End Sub

    Private Shared Function Evaluate(value As String, record As Dictionary(Of String, String),
                                     records As List(Of Dictionary(Of String, String))) As String
        If Not value.StartsWith("=") Then Return value
        Dim match = Expression.Match(value)
        If Not match.Success Then Throw New NotSupportedException("The stand-in viewer cannot evaluate " & value)
        Dim name = match.Groups("name").Value
        Select Case match.Groups("function").Value
            Case "Count"
                Return records.Count.ToString(CultureInfo.InvariantCulture)
            Case "Sum"
                Return records.Sum(Function(r) Double.Parse(r(name), CultureInfo.InvariantCulture)).ToString(CultureInfo.InvariantCulture)
            Case Else
                Return record(name)
        End Select
    End Function

    ' The records of a DataTable or of a CsvDataSource, each a map from field name to text.
    Private Shared Function ReadRecords(dataSource As Object) As List(Of Dictionary(Of String, String))
        Dim records As New List(Of Dictionary(Of String, String))
        If TypeOf dataSource Is System.Data.DataTable Then
            Dim table As System.Data.DataTable = dataSource
            For Each row As System.Data.DataRow In table.Rows
                records.Add(table.Columns.Cast(Of System.Data.DataColumn).ToDictionary(Function(c) c.ColumnName, Function(c) Convert.ToString(row(c), CultureInfo.InvariantCulture)))
            Next
        ElseIf TypeOf dataSource Is CsvDataSource Then
            Dim csv As CsvDataSource = dataSource
            Dim lines = csv.Source.Split(csv.RecordSeparators, StringSplitOptions.RemoveEmptyEntries)
            Dim names = If(csv.HasHeaders, lines(0).Split(csv.FieldSeparators), csv.Columns.Select(Function(c) c.Name).ToArray())
            For Each line In lines.Skip(If(csv.HasHeaders, 1, 0))
                Dim fields = line.Split(csv.FieldSeparators)
                records.Add(Enumerable.Range(0, names.Length).ToDictionary(Function(i) names(i), Function(i) fields(i)))
            Next
        End If
        Return records
    End Function
End Class
