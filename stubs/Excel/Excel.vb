' Stand-in for Excel's object model (Microsoft.Office.Interop.Excel) and the VSTO AddIn base class:
' the Application's selection is the host sheet's selected cells, and a Range reads and writes them.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application

        Private ReadOnly sheet As DataGridView

        Friend Sub New(ByVal sheet As DataGridView)
            Me.sheet = sheet
        End Sub

        ''' <summary>The selected cells as a Range, or Nothing when no cell is selected.</summary>
        Public ReadOnly Property Selection As Object
            Get
                If sheet.SelectedCells.Count = 0 Then Return Nothing
                Return New Range(sheet.SelectedCells.Cast(Of DataGridViewCell)())
            End Get
        End Property

        Public Property EnableEvents As Boolean = True

    End Class

    Public Class Range
        Implements IEnumerable

        Private ReadOnly list As List(Of DataGridViewCell)

        Friend Sub New(ByVal cells As IEnumerable(Of DataGridViewCell))
            list = cells.OrderBy(Function(c) c.RowIndex).ThenBy(Function(c) c.ColumnIndex).ToList()
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property CountLarge As Long
            Get
                Return list.Count
            End Get
        End Property

        ''' <summary>True when every cell holds a formula: text typed with a leading "=", kept as typed, not worked out.</summary>
        Public ReadOnly Property HasFormula As Boolean
            Get
                Return list.All(Function(c) TypeOf c.Value Is String AndAlso CStr(c.Value).StartsWith("="))
            End Get
        End Property

        ''' <summary>The first cell's value (an empty cell reads as Nothing); setting it fills every cell.</summary>
        Public Property Value2 As Object
            Get
                Dim v As Object = list(0).Value
                If v Is Nothing OrElse TypeOf v Is DBNull OrElse "".Equals(v) Then Return Nothing
                Return v
            End Get
            Set(ByVal value As Object)
                For Each c As DataGridViewCell In list
                    c.Value = value
                Next
            End Set
        End Property

        ''' <summary>Gives each cell as a single-cell Range, row by row.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.Select(Function(c) New Range({c})).GetEnumerator()
        End Function

    End Class

End Namespace

Namespace Microsoft.Office.Tools

    ''' <summary>Base of an add-in's ThisAddIn; the host hands it the Application through Initialize.</summary>
    Public MustInherit Class AddIn

        Protected MustOverride Sub Initialize(ByVal application As Microsoft.Office.Interop.Excel.Application)

        Friend Sub Load(ByVal application As Microsoft.Office.Interop.Excel.Application)
            Initialize(application)
        End Sub

    End Class

End Namespace
