' Stand-in for DevComponents DotNetBar (not available here), written from the program's calls:
' the grid, its numeric input and button columns, and the progress bar, as the Windows Forms
' controls that do the same work.

Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    ''' <summary>The background style of a control; only its corner type is set.</summary>
    Public Class ElementStyle
        Public Property CornerType As eCornerType
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

    ''' <summary>
    ''' A column of Double values shown with DisplayFormat; a typed value is kept between MinValue
    ''' and MaxValue.
    ''' </summary>
    Public Class DataGridViewDoubleInputColumn
        Inherits DataGridViewTextBoxColumn

        Public Sub New()
            CellTemplate = New DoubleInputCell()
            ValueType = GetType(Double)
        End Sub

        Public Property MinValue As Double = Double.MinValue
        Public Property MaxValue As Double = Double.MaxValue

        Public Property DisplayFormat As String
            Get
                Return DefaultCellStyle.Format
            End Get
            Set(value As String)
                DefaultCellStyle.Format = value
            End Set
        End Property

        Private Class DoubleInputCell
            Inherits InputCell

            Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As System.ComponentModel.TypeConverter, valueTypeConverter As System.ComponentModel.TypeConverter) As Object
                Dim value As Object = MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
                Dim column As DataGridViewDoubleInputColumn = TryCast(OwningColumn, DataGridViewDoubleInputColumn)
                If column IsNot Nothing AndAlso TypeOf value Is Double Then
                    value = Math.Min(Math.Max(CDbl(value), column.MinValue), column.MaxValue)
                End If
                Return value
            End Function
        End Class
    End Class

    Public Class DataGridViewIntegerInputColumn
        Inherits DataGridViewTextBoxColumn

        Public Sub New()
            CellTemplate = New InputCell()
            ValueType = GetType(Integer)
        End Sub
    End Class

    ''' <summary>
    ''' A text cell whose values have its column's ValueType, so a typed entry is parsed to that
    ''' type (Mono's cells do not take the column's ValueType by themselves).
    ''' </summary>
    Friend Class InputCell
        Inherits DataGridViewTextBoxCell

        Public Overrides ReadOnly Property ValueType As Type
            Get
                If OwningColumn IsNot Nothing AndAlso OwningColumn.ValueType IsNot Nothing Then Return OwningColumn.ValueType
                Return MyBase.ValueType
            End Get
        End Property
    End Class

    Public Class DataGridViewButtonXColumn
        Inherits DataGridViewButtonColumn
    End Class

    Public Class ProgressBarX
        Inherits ProgressBar

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Shadows Property Style As eDotNetBarStyle
    End Class

End Namespace
