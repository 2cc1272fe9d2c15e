' Stand-in for the reporting library's object model (see README.md): it keeps what a report is
' given, so that the viewer stand-in can read it back. Sizes and margins are kept, not acted on.
Public Class ReportItemBase
    Public Property Name As String
    Public ReadOnly Property Items As New List(Of ReportItemBase)
End Class

Public Class ReportItem
    Inherits ReportItemBase
    Public Property Location As PointU
    Public Property Size As SizeU
    Public Property StyleName As String
End Class

Public Class PageSettings
    Public Property Margins As MarginsU
    Public Property PaperKind As System.Drawing.Printing.PaperKind
End Class

Public Class Report
    Inherits ReportItemBase
    Implements System.ComponentModel.ISupportInitialize
    Public ReadOnly Property PageSettings As New PageSettings()
    Public Property Width As Unit

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

Public Class DetailSection
    Inherits ReportItemBase
    Public Property Height As Unit
End Class

Public Class Table
    Inherits ReportItem
    Public ReadOnly Property Body As New TableBody()
    Public ReadOnly Property RowGroups As New List(Of TableGroup)
    Public ReadOnly Property ColumnGroups As New List(Of TableGroup)
    Public Property DataSource As Object
End Class

Public Class TableBody
    Public ReadOnly Property Rows As New List(Of TableBodyRow)
    Public ReadOnly Property Columns As New List(Of TableBodyColumn)
    Private ReadOnly cells As New Dictionary(Of Tuple(Of Integer, Integer), ReportItem)

    Public Sub SetCellContent(rowIndex As Integer, columnIndex As Integer, item As ReportItem)
        cells(Tuple.Create(rowIndex, columnIndex)) = item
    End Sub

    Public Function GetCellContent(rowIndex As Integer, columnIndex As Integer) As ReportItem
        Dim item As ReportItem = Nothing
        cells.TryGetValue(Tuple.Create(rowIndex, columnIndex), item)
        Return item
    End Function
End Class

Public Class TableGroup
    Public Property Name As String
    Public ReadOnly Property Groupings As New List(Of Grouping)
    Public Property ReportItem As ReportItem
End Class

Public Class Grouping
    Public ReadOnly Property Expression As String

    Public Sub New(expression As String)
        Me.Expression = expression
    End Sub
End Class

Public Class TableBodyRow
    Public ReadOnly Property Height As Unit

    Public Sub New(height As Unit)
        Me.Height = height
    End Sub
End Class

Public Class TableBodyColumn
    Public ReadOnly Property Width As Unit

    Public Sub New(width As Unit)
        Me.Width = width
    End Sub
End Class

Public Class TextBox
    Inherits ReportItem
    Public Property Value As String
End Class

Public MustInherit Class ReportSource
End Class

Public Class InstanceReportSource
    Inherits ReportSource
    Public Property ReportDocument As Report
End Class

Public Class CsvDataSource
    Public Property Name As String
    Public ReadOnly Property Columns As New List(Of DataColumn)
    Public Property FieldSeparators As Char()
    Public Property RecordSeparators As Char()
    Public Property HasHeaders As Boolean
    ''' <summary>
    ''' Source holds CSV text only in this stub, while the library's CsvDataSource also accepts a
    ''' file path or URL.
    ''' </summary>
    Public Property Source As String
End Class

Public Class DataColumn
    Public Property Name As String
End Class
