' Stand-in for Word (Microsoft.Office.Interop.Word): the text model behind a document's main text
' and each footer, as ../shared/word-standin.md describes. A story is a string of characters, one
' format record per character, and the live ranges on it; it always ends with a paragraph mark.
Namespace Microsoft.Office.Interop.Word
    Friend Class ParaFmt
        Friend FirstLineIndent, CharacterUnitFirstLineIndent As Single
        Friend Alignment As WdParagraphAlignment
        Friend OutlineLevel As WdOutlineLevel = WdOutlineLevel.wdOutlineLevelBodyText

        Friend Function Clone() As ParaFmt
            Return DirectCast(MemberwiseClone(), ParaFmt)
        End Function
    End Class

    ''' <summary>A section's page setup and footers (primary, first page, even pages).</summary>
    Friend Class SecFmt
        Friend Orientation As WdOrientation
        Friend Footers As Story()

        Friend Function Clone() As SecFmt
            Return New SecFmt With {.Orientation = Orientation, .Footers = Footers.Select(Function(f) f.Clone()).ToArray()}
        End Function
    End Class

    ''' <summary>Bold; on a paragraph mark its paragraph's format; on a section break its section's.</summary>
    Friend Class CharFmt
        Friend Bold As Boolean
        Friend Para As ParaFmt
        Friend Sec As SecFmt
    End Class

    Friend Class Story
        Friend Const Cr As Char = ChrW(13), CellEnd As Char = ChrW(7), Break As Char = ChrW(12)
        Friend Text As String = Cr
        Friend ReadOnly Fmts As New List(Of CharFmt) From {New CharFmt With {.Para = New ParaFmt()}}
        Friend ReadOnly Doc As Document
        ''' <summary>In a main story, the last section's setup and footers.</summary>
        Friend LastSec As SecFmt
        Friend ReadOnly Live As New List(Of WeakReference)

        Friend Sub New(doc As Document, Optional main As Boolean = False)
            Me.Doc = doc
            If main Then LastSec = New SecFmt With {.Footers = {New Story(doc), New Story(doc), New Story(doc)}}
        End Sub

        Friend Function Clone() As Story
            Dim c As New Story(Doc) With {.Text = Text}
            c.Fmts.Clear()
            c.Fmts.AddRange(Fmts.Select(Function(f) New CharFmt With {.Bold = f.Bold, .Para = f.Para?.Clone()}))
            Return c
        End Function

        ''' <summary>Puts s in place of [a, b) and moves the live ranges; returns where s starts.</summary>
        Friend Function Replace(a As Integer, b As Integer, s As String, Optional bold As Integer = 9999999) As Integer
            If b >= Text.Length AndAlso Not s.EndsWith(Cr) Then b = Text.Length - 1 ' the final mark stays
            a = Math.Min(a, b)
            Dim tpl = Fmts(If(a < b OrElse a = 0, a, a - 1))
            Dim mark = Text.IndexOfAny({Cr, Break}, a)
            Dim para = Fmts(If(mark < 0, Text.Length - 1, mark)).Para
            Dim sec = SecAt(a)
            Dim added = s.Select(Function(c) New CharFmt With {
                .Bold = If(bold = 9999999, tpl.Bold, bold <> 0),
                .Para = If(c = Cr OrElse c = Break, para.Clone(), Nothing),
                .Sec = If(c = Break, sec?.Clone(), Nothing)}).ToList()
            Text = Text.Remove(a, b - a).Insert(a, s)
            Fmts.RemoveRange(a, b - a)
            Fmts.InsertRange(a, added)
            Live.RemoveAll(Function(w) Not w.IsAlive)
            For Each w In Live
                Dim r = TryCast(w.Target, Range)
                If r Is Nothing Then Continue For
                r.Start = Moved(r.Start, a, b, s.Length)
                r.End = Moved(r.End, a, b, s.Length)
            Next
            Return a
        End Function

        Private Shared Function Moved(p As Integer, a As Integer, b As Integer, n As Integer) As Integer
            Return If(p <= a, p, If(p < b, a, p - b + a + n))
        End Function

        ''' <summary>Start and end of each paragraph that [a, b) touches, or that holds a when empty.</summary>
        Friend Function Paragraphs(a As Integer, b As Integer) As List(Of Integer())
            Dim res As New List(Of Integer()), s = 0
            a = Math.Min(a, Text.Length - 1)
            For i = 0 To Text.Length - 1
                If Text(i) <> Cr AndAlso Text(i) <> Break Then Continue For
                Dim e = If(Text(i) = Cr AndAlso i + 1 < Text.Length AndAlso Text(i + 1) = CellEnd, i + 2, i + 1)
                If e > a AndAlso s < Math.Max(b, a + 1) Then res.Add({s, e})
                s = e
            Next
            Return res
        End Function

        Friend Function ParagraphList(a As Integer, b As Integer) As WordCollection(Of Paragraph)
            Return New WordCollection(Of Paragraph)(Paragraphs(a, b).Select(Function(p) New Paragraph(New Range(Me, p(0), p(1)))))
        End Function

        ''' <summary>The formats of the paragraphs that [a, b) touches, kept on their marks.</summary>
        Friend Function ParaFmts(a As Integer, b As Integer) As List(Of ParaFmt)
            Return Paragraphs(a, b).Select(Function(p) Fmts(MarkOf(p(1))).Para).ToList()
        End Function

        ''' <summary>Where the mark of the paragraph ending at e stands (a cell mark's ChrW(13)).</summary>
        Friend Function MarkOf(e As Integer) As Integer
            Return If(Text(e - 1) = CellEnd, e - 2, e - 1)
        End Function

        ''' <summary>The setup of the section that holds position p.</summary>
        Friend Function SecAt(p As Integer) As SecFmt
            Dim i = Text.IndexOf(Break, Math.Min(p, Text.Length))
            Return If(i < 0, LastSec, Fmts(i).Sec)
        End Function

        Friend Function SectionFmts() As List(Of SecFmt)
            Dim res = Enumerable.Range(0, Text.Length).Where(Function(i) Text(i) = Break).Select(Function(i) Fmts(i).Sec).ToList()
            res.Add(LastSec)
            Return res
        End Function
    End Class

    ''' <summary>Count, Item from 1, and For Each over a copy (Fields: live, by index).</summary>
    Public Class WordCollection(Of T)
        Implements IEnumerable(Of T)
        Friend ReadOnly Items As New List(Of T)

        Friend Sub New(Optional items As IEnumerable(Of T) = Nothing)
            If items IsNot Nothing Then Me.Items.AddRange(items)
        End Sub

        Public Overridable ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public Overridable ReadOnly Property Item(Index As Integer) As T
            Get
                Return Items(Index - 1)
            End Get
        End Property

        Public Overridable Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class
End Namespace
