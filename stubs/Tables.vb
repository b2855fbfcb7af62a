' Stand-in for Word (Microsoft.Office.Interop.Word): tables, their rows, cells and borders. A table
' keeps its first position (live) and its row and column counts; its cells are found by counting
' the cell marks (ChrW(13) & ChrW(7)) from there, one more mark ending each row.
Namespace Microsoft.Office.Interop.Word
    Public Class Tables
        Inherits WordCollection(Of Table)
        Private ReadOnly Doc As Document

        Friend Sub New(doc As Document, tables As IEnumerable(Of Table))
            MyBase.New(tables.OrderBy(Function(t) t.First.Start))
            Me.Doc = doc
        End Sub

        ''' <summary>Inserts an empty table at the range, in a paragraph of its own.</summary>
        Public Function Add(Range As Range, NumRows As Integer, NumColumns As Integer, Optional DefaultTableBehavior As Object = Nothing, Optional AutoFitBehavior As Object = Nothing) As Table
            ' DefaultTableBehavior and AutoFitBehavior are ignored in this stub, while Word uses
            ' them to set the new table's default behavior and autofit.
            Dim p = Range.Start
            Dim before = If(p = 0 OrElse {Story.Cr, Story.CellEnd, Story.Break}.Contains(Range.Story.Text(p - 1)), "", Story.Cr)
            Dim row = String.Concat(Enumerable.Repeat(Story.Cr & Story.CellEnd, NumColumns + 1))
            Range.Text = before & String.Concat(Enumerable.Repeat(row, NumRows))
            Dim t As New Table(Range.Story, Range.Start + before.Length, NumRows, NumColumns)
            Doc.TableList.Add(t)
            Return t
        End Function
    End Class

    Public Class Table
        Friend ReadOnly First As Range
        Friend ReadOnly RowCount, ColCount As Integer
        Friend VerticalAlignment As WdCellVerticalAlignment
        Public ReadOnly Property Borders As New Borders()
        Public ReadOnly Property Rows As WordCollection(Of Row)

        Friend Sub New(story As Story, start As Integer, rowCount As Integer, colCount As Integer)
            First = New Range(story, start, start)
            Me.RowCount = rowCount
            Me.ColCount = colCount
            Rows = New WordCollection(Of Row)(Enumerable.Range(1, rowCount).Select(Function(i) New Row(Me, i)))
            For b = WdBorderType.wdBorderVertical To WdBorderType.wdBorderTop
                Borders(b).LineStyle = WdLineStyle.wdLineStyleSingle
            Next
        End Sub

        ''' <summary>Where each cell mark starts, row ends included.</summary>
        Private Function Marks() As List(Of Integer)
            Dim res As New List(Of Integer), i = First.Start
            While res.Count < RowCount * (ColCount + 1)
                i = First.Story.Text.IndexOf(Story.Cr & Story.CellEnd, i, StringComparison.Ordinal)
                If i < 0 Then Exit While
                res.Add(i)
                i += 2
            End While
            Return res
        End Function

        ''' <summary>From the start of cell k1 to the end of cell k2's mark, counting row ends as cells.</summary>
        Friend Function Span(k1 As Integer, k2 As Integer) As Range
            Dim m = Marks()
            Return New Range(First.Story, If(k1 = 0, First.Start, m(k1 - 1) + 2), m(k2) + 2)
        End Function

        Friend Function CellIndex(p As Integer) As Integer
            Return Marks().FindIndex(Function(m) p <= m)
        End Function

        Friend Function Contains(p As Integer) As Boolean
            Return p >= First.Start AndAlso p < Range.End
        End Function

        Public ReadOnly Property Range As Range
            Get
                Return Span(0, RowCount * (ColCount + 1) - 1)
            End Get
        End Property

        Public Function Cell(Row As Integer, Column As Integer) As Cell
            ' Row and Column are not checked here: a Column of ColCount + 1 gives the empty span
            ' before a row-end mark, and a larger one gives a cell of a later row, where Word
            ' raises an error.
            Return New Cell(CellText((Row - 1) * (ColCount + 1) + Column - 1))
        End Function

        ''' <summary>Cell k's text, without its mark.</summary>
        Friend Function CellText(k As Integer) As Range
            Dim r = Span(k, k)
            r.End -= 2
            Return r
        End Function

        Public Sub [Select]()
            Range.Select()
        End Sub
    End Class

    Public Class Row
        Private ReadOnly Table As Table, Index As Integer
        Public ReadOnly Property Borders As New Borders()
        ''' <summary>
        ''' HeadingFormat is only stored in this stub; in Word it repeats such rows at the top of
        ''' each page the table runs onto.
        ''' </summary>
        Public Property HeadingFormat As Boolean

        Friend Sub New(table As Table, index As Integer)
            Me.Table = table
            Me.Index = index
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return Table.Span((Index - 1) * (Table.ColCount + 1), Index * (Table.ColCount + 1) - 1)
            End Get
        End Property
    End Class

    Public Class Cell
        Public ReadOnly Property Range As Range

        Friend Sub New(range As Range)
            Me.Range = range
        End Sub
    End Class

    ''' <summary>The cells of a table: their vertical alignment is kept on the table.</summary>
    Public Class Cells
        Private ReadOnly Table As Table

        Friend Sub New(table As Table)
            Me.Table = table
        End Sub

        Public Property VerticalAlignment As WdCellVerticalAlignment
            Get
                Return Table.VerticalAlignment
            End Get
            Set(value As WdCellVerticalAlignment)
                Table.VerticalAlignment = value
            End Set
        End Property
    End Class

    Public Class Borders
        Private ReadOnly Items As New Dictionary(Of WdBorderType, Border)

        Default Public ReadOnly Property Item(Index As WdBorderType) As Border
            Get
                If Not Items.ContainsKey(Index) Then Items(Index) = New Border()
                Return Items(Index)
            End Get
        End Property

        ''' <summary>The horizontal and vertical lines inside.</summary>
        Public WriteOnly Property InsideLineStyle As WdLineStyle
            Set(value As WdLineStyle)
                Item(WdBorderType.wdBorderHorizontal).LineStyle = value
                Item(WdBorderType.wdBorderVertical).LineStyle = value
            End Set
        End Property

        ''' <summary>Top, left, bottom and right.</summary>
        Public WriteOnly Property OutsideLineStyle As WdLineStyle
            Set(value As WdLineStyle)
                For b = WdBorderType.wdBorderRight To WdBorderType.wdBorderTop
                    Item(b).LineStyle = value
                Next
            End Set
        End Property
    End Class

    Public Class Border
        Public Property LineStyle As WdLineStyle
        Public Property LineWidth As WdLineWidth = WdLineWidth.wdLineWidth050pt
        Public Property Color As WdColor
    End Class
End Namespace
