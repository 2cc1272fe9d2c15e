Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Class TestReport1
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim Col1 As Telerik.Reporting.DataColumn = New Telerik.Reporting.DataColumn()
        Dim Col2 As Telerik.Reporting.DataColumn = New Telerik.Reporting.DataColumn()
        Dim TableGroup1 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup2 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim Detail As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim Group As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.csvDataSource1 = New Telerik.Reporting.CsvDataSource()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.Table1 = New Telerik.Reporting.Table()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TextBox1
        '
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(1.633333444595337R), Telerik.Reporting.Drawing.Unit.Inch(0.20000000298023224R))
        Me.TextBox1.StyleName = "Normal.TableHeader"
        Me.TextBox1.Value = "col1"
        '
        'TextBox2
        '
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(2.227083206176758R), Telerik.Reporting.Drawing.Unit.Inch(0.20000000298023224R))
        Me.TextBox2.StyleName = "Normal.TableHeader"
        Me.TextBox2.Value = "col2"
        '
        'Col1
        '
        Col1.Name = "col1"
        '
        'Col2
        '
        Col2.Name = "col2"
        '
        'csvDataSource1
        '
        Me.csvDataSource1.Columns.Add(Col1)
        Me.csvDataSource1.Columns.Add(Col2)
        Me.csvDataSource1.FieldSeparators = New Char() {Global.Microsoft.VisualBasic.ChrW(44)}
        Me.csvDataSource1.HasHeaders = True
        Me.csvDataSource1.Name = "csvDataSource1"
        Me.csvDataSource1.RecordSeparators = New Char() {Global.Microsoft.VisualBasic.ChrW(13), Global.Microsoft.VisualBasic.ChrW(10)}
        Me.csvDataSource1.Source = "col1,col2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1,2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3,4"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = Telerik.Reporting.Drawing.Unit.Inch(1.399999976158142R)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Table1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'Table1
        '
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Inch(1.6333335638046265R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Inch(2.227083206176758R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Inch(0.19999998807907104R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Inch(0.45833325386047363R)))
        Me.Table1.Body.SetCellContent(0, 0, Me.TextBox3)
        Me.Table1.Body.SetCellContent(0, 1, Me.TextBox4)
        Me.Table1.Body.SetCellContent(1, 0, Me.TextBox5)
        Me.Table1.Body.SetCellContent(1, 1, Me.TextBox6)
        TableGroup1.ReportItem = Me.TextBox1
        TableGroup2.ReportItem = Me.TextBox2
        Me.Table1.ColumnGroups.Add(TableGroup1)
        Me.Table1.ColumnGroups.Add(TableGroup2)
        Me.Table1.DataSource = Me.csvDataSource1
        Me.Table1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox3, Me.TextBox4, Me.TextBox1, Me.TextBox2, Me.TextBox5, Me.TextBox6})
        Me.Table1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Inch(0.0R), Telerik.Reporting.Drawing.Unit.Inch(0.0R))
        Me.Table1.Name = "Table1"
        Detail.Groupings.Add(New Telerik.Reporting.Grouping(Nothing))
        Detail.Name = "Detail"
        Group.Name = "group"
        Me.Table1.RowGroups.Add(Detail)
        Me.Table1.RowGroups.Add(Group)
        Me.Table1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(3.8604166507720947R), Telerik.Reporting.Drawing.Unit.Inch(0.8583332300186157R))
        Me.Table1.StyleName = "Normal.TableNormal"
        '
        'TextBox3
        '
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(1.633333444595337R), Telerik.Reporting.Drawing.Unit.Inch(0.20000000298023224R))
        Me.TextBox3.StyleName = "Normal.TableBody"
        Me.TextBox3.Value = "= Fields.col1"
        '
        'TextBox4
        '
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(2.227083206176758R), Telerik.Reporting.Drawing.Unit.Inch(0.20000000298023224R))
        Me.TextBox4.StyleName = "Normal.TableBody"
        Me.TextBox4.Value = "= Fields.col2"
        '
        'TextBox5
        '
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(1.6333335638046265R), Telerik.Reporting.Drawing.Unit.Inch(0.45833325386047363R))
        Me.TextBox5.StyleName = "Normal.TableBody"
        Me.TextBox5.Value = "=Count(Fields.col1)"
        '
        'TextBox6
        '
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Inch(2.227083206176758R), Telerik.Reporting.Drawing.Unit.Inch(0.45833325386047363R))
        Me.TextBox6.StyleName = "Normal.TableBody"
        Me.TextBox6.Value = "=Sum(Fields.col1)"
        '
        'Report1
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.DetailSection1})
        Me.Name = "Report1"
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Inch(1.0R), Telerik.Reporting.Drawing.Unit.Inch(1.0R), Telerik.Reporting.Drawing.Unit.Inch(1.0R), Telerik.Reporting.Drawing.Unit.Inch(1.0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Width = Telerik.Reporting.Drawing.Unit.Inch(6.0R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents csvDataSource1 As Telerik.Reporting.CsvDataSource
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents Table1 As Telerik.Reporting.Table
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
End Class
