' Stand-in for the reporting library's measures (see README.md): each keeps its values only.
Namespace Drawing
    ''' <summary>
    ''' Only inches are kept here, while the library's Unit also records its unit type, such as
    ''' pixels.
    ''' </summary>
    Public Structure Unit
        Public ReadOnly Inches As Double

        Private Sub New(inches As Double)
            Me.Inches = inches
        End Sub

        Public Shared Function Inch(value As Double) As Unit
            Return New Unit(value)
        End Function
    End Structure

    Public Structure SizeU
        Public ReadOnly Width, Height As Unit

        Public Sub New(width As Unit, height As Unit)
            Me.Width = width
            Me.Height = height
        End Sub
    End Structure

    Public Structure PointU
        Public ReadOnly X, Y As Unit

        Public Sub New(x As Unit, y As Unit)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    Public Structure MarginsU
        Public ReadOnly Left, Right, Top, Bottom As Unit

        Public Sub New(left As Unit, right As Unit, top As Unit, bottom As Unit)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure
End Namespace
