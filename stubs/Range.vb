' Stand-in for Word (Microsoft.Office.Interop.Word): Range, Selection, Find, Font, ParagraphFormat
' and Paragraph over the text model in Story.vb.
Namespace Microsoft.Office.Interop.Word
    ''' <summary>A live span of a story: Start and End move with every edit.</summary>
    Public Class Range
        Friend ReadOnly Story As Story
        Public Property Start As Integer
        Public Property [End] As Integer

        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Me.Story = story
            Me.Start = start
            Me.End = [end]
            story.Live.Add(New WeakReference(Me))
        End Sub

        Public Property Text As String
            Get
                Return Story.Text.Substring(Start, [End] - Start)
            End Get
            Set(value As String)
                SetText(value)
            End Set
        End Property

        ''' <summary>Replaces the text; the range covers the new text afterwards.</summary>
        Friend Sub SetText(value As String, Optional bold As Integer = 9999999)
            value = If(value, "")
            Start = Story.Replace(Start, [End], value, bold)
            [End] = Start + value.Length
        End Sub

        Public Overridable Sub SetRange(Start As Integer, [End] As Integer)
            Me.Start = Math.Max(0, Math.Min(Start, Story.Text.Length))
            Me.End = Math.Max(Me.Start, Math.Min([End], Story.Text.Length))
        End Sub

        Public Sub [Select]()
            Story.Doc.Selection.SetRange(Start, [End])
        End Sub

        ''' <summary>Deletes the range, or when it is empty the Count characters after it.</summary>
        Public Function Delete(Optional Unit As Object = Nothing, Optional Count As Object = Nothing) As Integer
            If Start = [End] Then SetRange(Start, Start + CInt(If(Count, 1)))
            Dim n = [End] - Start
            Text = ""
            Return n
        End Function

        ''' <summary>Direction 0 collapses to the end, anything else (the default) to the start.</summary>
        Public Sub Collapse(Optional Direction As Object = Nothing)
            If CInt(If(Direction, 1)) = 0 Then Start = [End] Else [End] = Start
        End Sub

        Public Function Expand(Unit As WdUnits) As Integer
            Dim before = [End] - Start
            Select Case Unit
                ' wdLine is treated as a paragraph in this stub, unlike Word, where it expands to
                ' the line as laid out on the page.
                Case WdUnits.wdParagraph, WdUnits.wdLine
                    Dim ps = Story.Paragraphs(Start, [End])
                    SetRange(ps(0)(0), ps(ps.Count - 1)(1))
                Case WdUnits.wdStory
                    SetRange(0, Story.Text.Length)
                Case WdUnits.wdTable
                    Dim r = InTable().Range
                    SetRange(r.Start, r.End)
                Case WdUnits.wdCell
                    Dim t = InTable(), r = t.CellText(t.CellIndex(Start))
                    SetRange(r.Start, r.End)
            End Select
            Return [End] - Start - before
        End Function

        ''' <summary>The Count-th character after the range, Nothing past the story.</summary>
        Public Function [Next](Optional Unit As Object = Nothing, Optional Count As Object = Nothing) As Range
            ' Unit is ignored and the step is always in characters in this stub, while Word also
            ' steps by words, sentences or paragraphs.
            Dim p = [End] + CInt(If(Count, 1)) - 1
            Return If(p < Story.Text.Length, New Range(Story, p, p + 1), Nothing)
        End Function

        Public ReadOnly Property Find As Find
            Get
                Return New Find(Me)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return New ParagraphFormat(Me)
            End Get
        End Property

        Public ReadOnly Property Paragraphs As WordCollection(Of Paragraph)
            Get
                Return Story.ParagraphList(Start, [End])
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Story, Start, [End])
            End Get
        End Property

        ''' <summary>The table the range lies in; Nothing outside a table.</summary>
        Friend Function TableAt() As Table
            Return Story.Doc.TableList.FirstOrDefault(Function(t) t.First.Story Is Story AndAlso t.Contains(Start))
        End Function

        Private Function InTable() As Table
            Dim t = TableAt()
            If t Is Nothing Then Throw New InvalidOperationException("The range is not in a table.")
            Return t
        End Function

        Public ReadOnly Property Tables As Tables
            Get
                Dim t = TableAt()
                Return New Tables(Story.Doc, If(t Is Nothing, {}, {t}))
            End Get
        End Property

        Public ReadOnly Property Rows As WordCollection(Of Row)
            Get
                Return InTable().Rows
            End Get
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(InTable())
            End Get
        End Property
    End Class

    ''' <summary>The active document's selection: a range with the caret's own commands.</summary>
    Public Class Selection
        Inherits Range
        ''' <summary>Bold set on a collapsed selection, for the text typed next.</summary>
        Friend PendingBold As Integer = 9999999

        Friend Sub New(story As Story)
            MyBase.New(story, 0, 0)
        End Sub

        ''' <summary>Word keeps a field whole: a span over one of its two marks widens over the field, inner fields first.</summary>
        Public Overrides Sub SetRange(Start As Integer, [End] As Integer)
            MyBase.SetRange(Start, [End])
            For Each f In New Fields(Story, 0, Story.Text.Length).Reverse()
                Dim a = f.Whole.Start, e = f.Whole.End - 1
                If (Me.Start <= a AndAlso a < Me.End) Xor (Me.Start <= e AndAlso e < Me.End) Then MyBase.SetRange(Math.Min(Me.Start, a), Math.Max(Me.End, e + 1))
            Next
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, Start, [End])
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Story.Doc.App
            End Get
        End Property

        Public Function Information(Type As WdInformation) As Object
            ' The type is ignored: this stub always answers whether the selection lies in a table,
            ' where Word returns different information for each WdInformation value.
            Return TableAt() IsNot Nothing
        End Function

        Public Sub TypeText(Text As String)
            SetText(Text, PendingBold)
            PendingBold = 9999999
            Collapse(0)
        End Sub

        Public Sub TypeParagraph()
            TypeText(Story.Cr)
        End Sub

        Public Sub InsertParagraphAfter()
            Dim a = Start, e = [End]
            Story.Replace(e, e, Story.Cr)
            SetRange(a, e + 1)
        End Sub

        Public Sub InsertParagraphBefore()
            Dim a = Start, e = [End]
            Story.Replace(a, a, Story.Cr)
            SetRange(a, e + 1)
        End Sub

        Public Sub InsertBreak(Optional Type As Object = Nothing)
            ' Every break type inserts the same single break character in this stub, while Word
            ' inserts the page, column or section break the type names.
            TypeText(Story.Break)
        End Sub

        Public Sub MoveLeft(Optional Unit As Object = Nothing, Optional Count As Object = Nothing)
            Dim p = Math.Max(0, Start - CInt(If(Count, 1)) + If(Start = [End], 0, 1))
            SetRange(p, p)
        End Sub

        ''' <summary>To the start of the paragraph.</summary>
        Public Sub HomeKey(Optional Unit As Object = Nothing)
            ' Goes to the paragraph start in this stub, while Word's HomeKey moves to the start of
            ' the line by default.
            Dim p = Story.Paragraphs(Start, Start)(0)(0)
            SetRange(p, p)
        End Sub

        ''' <summary>To the end of the paragraph, before its mark.</summary>
        Public Sub EndKey(Optional Unit As Object = Nothing)
            ' Goes to the paragraph end in this stub, while Word's EndKey moves to the end of the
            ' line by default.
            Dim p = Story.MarkOf(Story.Paragraphs(Start, Start)(0)(1))
            SetRange(p, p)
        End Sub

        Public Sub Copy()
            ' Only the plain text is copied in this stub, while Word copies formatting and fields
            ' too.
            Story.Doc.App.Clipboard = Text
        End Sub

        Public Sub PasteSpecial(Optional IconIndex As Object = Nothing, Optional Link As Object = Nothing, Optional Placement As Object = Nothing, Optional DisplayAsIcon As Object = Nothing, Optional DataType As Object = Nothing)
            ' The arguments are ignored and the clipboard text is always typed as plain text,
            ' while Word honours the data type and link it is given.
            TypeText(Story.Doc.App.Clipboard)
        End Sub

        ''' <summary>From the column's cell in the first row to its cell in the last.</summary>
        Public Sub SelectColumn()
            Dim t = TableAt(), c = t.CellIndex(Start) Mod (t.ColCount + 1)
            Dim last = (t.RowCount - 1) * (t.ColCount + 1) + c
            SetRange(t.CellText(c).Start, t.CellText(last).End)
        End Sub

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return New PageSetup({Story.SecAt(Start)})
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return If(TableAt()?.Borders, New Borders())
            End Get
        End Property
    End Class

    Public Class Find
        Private ReadOnly R As Range
        Public Property Text As String = ""
        Public Property MatchWildcards As Boolean
        ''' <summary>A condition: 9999999 none, 0 not bold, -1 bold.</summary>
        Public ReadOnly Property Font As New Font(Nothing)
        Public ReadOnly Property Replacement As New Replacement()

        Friend Sub New(r As Range)
            Me.R = r
        End Sub

        Public Sub ClearFormatting()
            Font.Bold = 9999999
        End Sub

        ''' <summary>
        ''' Without Replace, the first match between the range's Start and End becomes the range;
        ''' with wdReplaceAll, every match there is replaced. Word's wildcards become a .NET pattern.
        ''' </summary>
        Public Function Execute(Optional FindText As Object = Nothing, Optional MatchCase As Object = Nothing, Optional MatchWholeWord As Object = Nothing, Optional MatchWildcards As Object = Nothing, Optional MatchSoundsLike As Object = Nothing, Optional MatchAllWordForms As Object = Nothing, Optional Forward As Object = Nothing, Optional Wrap As Object = Nothing, Optional Format As Object = Nothing, Optional ReplaceWith As Object = Nothing, Optional Replace As Object = Nothing) As Boolean
            If FindText IsNot Nothing Then Text = CStr(FindText)
            If MatchWildcards IsNot Nothing Then Me.MatchWildcards = CBool(MatchWildcards)
            ' Only [!, ?, * and @ are rewritten, so Word's < and > word-boundary marks become
            ' literal characters in this stub.
            Dim pattern = If(Me.MatchWildcards, Text.Replace("[!", "[^").Replace("?", ".").Replace("*", ".*?").Replace("@", "+"), Regex.Escape(Text))
            Dim re As New Regex(pattern, If(Me.MatchWildcards OrElse CBool(If(MatchCase, False)), RegexOptions.None, RegexOptions.IgnoreCase))
            Dim formatted = CBool(If(Format, False)), found = False, p = R.Start
            Do
                ' A collapsed range searches nothing in this stub, while Word searches on from a
                ' collapsed range towards the end of the document.
                Dim m = re.Match(R.Story.Text, p, Math.Max(0, R.End - p))
                While m.Success AndAlso formatted AndAlso Not Font.Fits(R.Story, m.Index, m.Length)
                    m = m.NextMatch()
                End While
                If Not m.Success Then Return found
                found = True
                If CInt(If(Replace, 0)) <> WdReplace.wdReplaceAll Then
                    R.SetRange(m.Index, m.Index + m.Length)
                    Return True
                End If
                Dim hit As New Range(R.Story, m.Index, m.Index + m.Length)
                hit.SetText(CStr(If(ReplaceWith, Replacement.Text)), If(formatted, Replacement.Font.Bold, 9999999))
                p = hit.End
            Loop
        End Function
    End Class

    Public Class Replacement
        Public Property Text As String = ""
        Public ReadOnly Property Font As New Font(Nothing)

        Public Sub ClearFormatting()
            Font.Bold = 9999999
        End Sub
    End Class

    ''' <summary>A range's bold, or, without a range, a Find's condition or replacement.</summary>
    Public Class Font
        Private ReadOnly R As Range
        Private Stored As Integer = 9999999

        Friend Sub New(r As Range)
            Me.R = r
        End Sub

        ''' <summary>-1 all bold, 0 none, 9999999 mixed.</summary>
        Public Property Bold As Integer
            Get
                If R Is Nothing Then Return Stored
                Dim n = Enumerable.Range(R.Start, R.End - R.Start).Count(Function(i) R.Story.Fmts(i).Bold)
                Return If(n = 0, 0, If(n = R.End - R.Start, -1, 9999999))
            End Get
            Set(value As Integer)
                If R Is Nothing Then
                    Stored = value
                ElseIf TypeOf R Is Selection AndAlso R.Start = R.End Then
                    DirectCast(R, Selection).PendingBold = value
                Else
                    For i = R.Start To R.End - 1
                        R.Story.Fmts(i).Bold = value <> 0
                    Next
                End If
            End Set
        End Property

        ''' <summary>Whether [a, a + n) meets this condition.</summary>
        Friend Function Fits(story As Story, a As Integer, n As Integer) As Boolean
            Return Stored = 9999999 OrElse Enumerable.Range(a, n).All(Function(i) story.Fmts(i).Bold = (Stored <> 0))
        End Function
    End Class

    ''' <summary>Read: the first paragraph's format; write: every paragraph the range touches.</summary>
    Public Class ParagraphFormat
        Private ReadOnly R As Range

        Friend Sub New(r As Range)
            Me.R = r
        End Sub

        Private Function Fmts() As List(Of ParaFmt)
            Return R.Story.ParaFmts(R.Start, R.End)
        End Function

        ''' <summary>In points; setting it clears CharacterUnitFirstLineIndent, as in Word.</summary>
        Public Property FirstLineIndent As Single
            Get
                Return Fmts()(0).FirstLineIndent
            End Get
            Set(value As Single)
                For Each f In Fmts()
                    f.FirstLineIndent = value
                    f.CharacterUnitFirstLineIndent = 0
                Next
            End Set
        End Property

        Public Property CharacterUnitFirstLineIndent As Single
            Get
                Return Fmts()(0).CharacterUnitFirstLineIndent
            End Get
            Set(value As Single)
                Fmts().ForEach(Sub(f) f.CharacterUnitFirstLineIndent = value)
            End Set
        End Property

        Public Property Alignment As WdParagraphAlignment
            Get
                Return Fmts()(0).Alignment
            End Get
            Set(value As WdParagraphAlignment)
                Fmts().ForEach(Sub(f) f.Alignment = value)
            End Set
        End Property
    End Class

    Public Class Paragraph
        Private ReadOnly R As Range

        Friend Sub New(r As Range)
            Me.R = r
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(R.Story, R.Start, R.End)
            End Get
        End Property

        Public Property OutlineLevel As WdOutlineLevel
            Get
                Return R.Story.ParaFmts(R.Start, R.End)(0).OutlineLevel
            End Get
            Set(value As WdOutlineLevel)
                R.Story.ParaFmts(R.Start, R.End)(0).OutlineLevel = value
            End Set
        End Property
    End Class
End Namespace
