' Stand-in for Word's object model (Microsoft.Office.Interop.Word): the application, its documents,
' fields, bookmarks, sections and key bindings, as ../shared/word-standin.md describes. Open (a text
' file, one line a paragraph), KeyBindings.Add, Clipboard and HasQuit are the host's part.
Namespace Microsoft.Office.Interop.Word
    Public Class Application
        Public ReadOnly Property Documents As Documents
        Public ReadOnly Property KeyBindings As New KeyBindings()
        Public Property ScreenUpdating As Boolean = True
        ''' <summary>What Selection.Copy put there.</summary>
        Public Property Clipboard As String = ""
        Public ReadOnly Property HasQuit As Boolean

        Public Sub New()
            Documents = New Documents(Me)
        End Sub

        ''' <summary>The last document opened or added that is still open.</summary>
        Public ReadOnly Property ActiveDocument As Document
            Get
                Return Documents.Items.LastOrDefault()
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return ActiveDocument?.Selection
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return ActiveDocument?.Window
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Closes every document without saving.</summary>
        Public Sub Quit()
            Documents.Close(False)
            _HasQuit = True
        End Sub
    End Class

    Public Class Window
        Public ReadOnly Property ActivePane As New Pane()
    End Class

    Public Class Pane
        Public Property VerticalPercentScrolled As Integer
    End Class

    Public Class Documents
        Inherits WordCollection(Of Document)
        Private ReadOnly App As Application
        Private Added As Integer

        Friend Sub New(app As Application)
            Me.App = app
        End Sub

        Public Function Add() As Document
            Added += 1
            Dim d As New Document(App, "Document" & Added, Nothing)
            Items.Add(d)
            Return d
        End Function

        ''' <summary>Opens a UTF-8 text file, one line a paragraph; it becomes the active document.</summary>
        Public Function Open(FileName As String) As Document
            Dim d As New Document(App, IO.Path.GetFileName(FileName), IO.Path.GetFullPath(FileName))
            Dim text = IO.File.ReadAllText(FileName).Replace(vbCrLf, vbLf)
            If text.EndsWith(vbLf) Then text = text.Remove(text.Length - 1)
            d.Main.Replace(0, 0, text.Replace(vbLf, vbCr))
            Items.Add(d)
            Return d
        End Function

        Public Sub Save()
            For Each d In Me
                d.Save()
            Next
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing)
            For Each d In Me
                d.Close(SaveChanges)
            Next
        End Sub
    End Class

    Public Class Document
        Friend ReadOnly App As Application
        Friend ReadOnly Main As Story
        Friend ReadOnly Selection As Selection
        Friend ReadOnly Window As New Window()
        Friend ReadOnly TableList As New List(Of Table)
        Public ReadOnly Property Name As String
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Bookmarks As New Bookmarks()

        Friend Sub New(app As Application, name As String, path As String)
            Me.App = app
            Me.Name = name
            FullName = If(path, name)
            Main = New Story(Me, True)
            Selection = New Selection(Main)
        End Sub

        Public ReadOnly Property Content As Range
            Get
                Return Range()
            End Get
        End Property

        ''' <summary>A range of the main text, clamped to it.</summary>
        Public Function Range(Optional Start As Object = Nothing, Optional [End] As Object = Nothing) As Range
            Dim r As New Range(Main, 0, 0)
            r.SetRange(CInt(If(Start, 0)), CInt(If([End], Main.Text.Length)))
            Return r
        End Function

        Public ReadOnly Property Paragraphs As WordCollection(Of Paragraph)
            Get
                Return Main.ParagraphList(0, Main.Text.Length)
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Me, TableList)
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Main, 0, Main.Text.Length)
            End Get
        End Property

        Public ReadOnly Property Sections As WordCollection(Of Section)
            Get
                Return New WordCollection(Of Section)(Main.SectionFmts().Select(Function(f) New Section(f)))
            End Get
        End Property

        ''' <summary>Every section's page setup.</summary>
        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return New PageSetup(Main.SectionFmts())
            End Get
        End Property

        ''' <summary>Writes the main text back to its file (or to Name here), one line a paragraph.</summary>
        Public Sub Save()
            IO.File.WriteAllText(FullName, Main.Text.Replace(Story.Cr, vbLf), New Text.UTF8Encoding(False))
        End Sub

        ''' <summary>True or -1 saves first.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If CBool(If(SaveChanges, False)) Then Save()
            App.Documents.Items.Remove(Me)
        End Sub
    End Class

    ''' <summary>
    ''' The fields that start in a (live) span: each is ChrW(19) code [ChrW(20) result] ChrW(21).
    ''' Count, Item and For Each read the story afresh, as Word's: a field unlinked or deleted in a
    ''' For Each moves the next one into its place, and the loop passes it over.
    ''' </summary>
    Public Class Fields
        Inherits WordCollection(Of Field)
        Private ReadOnly Story As Story
        Private ReadOnly Span As Range

        Friend Sub New(story As Story, a As Integer, b As Integer)
            Me.Story = story
            Span = New Range(story, a, b)
            Refresh()
        End Sub

        Private Sub Refresh()
            Items.Clear()
            Dim open As New Stack(Of Integer)
            For i = 0 To Story.Text.Length - 1
                If Story.Text(i) = ChrW(19) Then open.Push(i)
                If Story.Text(i) = ChrW(21) AndAlso open.Count > 0 Then
                    Dim s = open.Pop()
                    If s >= Span.Start AndAlso s < Span.End Then Items.Add(New Field(Story, s, i + 1))
                End If
            Next
            Items.Sort(Function(x, y) x.Whole.Start.CompareTo(y.Whole.Start))
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Refresh()
                Return Items.Count
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(Index As Integer) As Field
            Get
                Refresh()
                Return Items(Index - 1)
            End Get
        End Property

        ''' <summary>The story is read once a step.</summary>
        Public Overrides Iterator Function GetEnumerator() As IEnumerator(Of Field)
            Dim i = 0
            Refresh()
            While i < Items.Count
                Yield Items(i)
                i += 1
                Refresh()
            End While
        End Function

        ''' <summary>An empty field (start mark, two spaces, end mark) in place of the range; from the selection, the caret goes between the spaces.</summary>
        Public Function Add(Range As Range, Optional Type As Object = Nothing, Optional Text As Object = Nothing, Optional PreserveFormatting As Object = Nothing) As Field
            Dim sel = Story.Doc.Selection
            Dim fromSelection = Range.Story Is sel.Story AndAlso Range.Start = sel.Start AndAlso Range.End = sel.End
            Range.Text = ChrW(19) & " " & CStr(If(Text, "")) & " " & ChrW(21)
            If fromSelection Then sel.SetRange(Range.End - 2, Range.End - 2)
            Return New Field(Range.Story, Range.Start, Range.End)
        End Function

        ''' <summary>The stand-in computes no results: each field keeps the one it has.</summary>
        Public Function Update() As Integer
            Return 0
        End Function
    End Class

    Public Class Field
        Friend ReadOnly Whole As Range

        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Whole = New Range(story, start, [end])
        End Sub

        ''' <summary>Where the result starts (ChrW(20)), or the closing ChrW(21) when there is none.</summary>
        Private Function Separator() As Integer
            Dim depth = 0
            For i = Whole.Start + 1 To Whole.End - 2
                Dim c = Whole.Story.Text(i)
                If c = ChrW(19) Then depth += 1
                If c = ChrW(21) Then depth -= 1
                If c = ChrW(20) AndAlso depth = 0 Then Return i
            Next
            Return Whole.End - 1
        End Function

        Public ReadOnly Property Code As Range
            Get
                Return New Range(Whole.Story, Whole.Start + 1, Separator())
            End Get
        End Property

        ''' <summary>The result stays as it is.</summary>
        Public Function Update() As Boolean
            Return Whole.End > Whole.Start
        End Function

        ''' <summary>The field becomes its result text.</summary>
        Public Sub Unlink()
            Dim s = Separator()
            Whole.Text = If(s < Whole.End - 1, Whole.Story.Text.Substring(s + 1, Whole.End - 2 - s), "")
        End Sub

        Public Sub Delete()
            Whole.Text = ""
        End Sub
    End Class

    Public Class Bookmarks
        Inherits WordCollection(Of Bookmark)
        Public Property DefaultSorting As WdBookmarkSortBy
        Public Property ShowHidden As Boolean

        Public Function Exists(Name As String) As Boolean
            Return Items.Any(Function(b) String.Equals(b.Name, Name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>A name starts with a letter, holds only letters, digits and underscores, and has at most 40 characters.</summary>
        Public Function Add(Name As String, Optional Range As Object = Nothing) As Bookmark
            If Not Regex.IsMatch(If(Name, ""), "^\p{L}[\p{L}\p{Nd}_]{0,39}$") Then Throw New ArgumentException("Bad bookmark name: " & Name)
            Items.RemoveAll(Function(b) String.Equals(b.Name, Name, StringComparison.OrdinalIgnoreCase))
            Dim r = DirectCast(Range, Range)
            Dim bm As New Bookmark(Name, New Range(r.Story, r.Start, r.End))
            Items.Add(bm)
            Return bm
        End Function
    End Class

    Public Class Bookmark
        Public ReadOnly Property Name As String
        Public ReadOnly Property Range As Range

        Friend Sub New(name As String, range As Range)
            Me.Name = name
            Me.Range = range
        End Sub
    End Class

    Public Class KeyBindings
        Inherits WordCollection(Of KeyBinding)

        ''' <summary>The host's part: a binding the user made in Word's dialog.</summary>
        Public Sub Add(KeyString As String, Command As String)
            Items.Add(New KeyBinding With {.KeyString = KeyString, .Command = Command})
        End Sub
    End Class

    Public Class KeyBinding
        Public Property KeyString As String
        Public Property Command As String
    End Class

    Public Class Section
        Private ReadOnly Fmt As SecFmt

        Friend Sub New(fmt As SecFmt)
            Me.Fmt = fmt
        End Sub

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return New PageSetup({Fmt})
            End Get
        End Property

        ''' <summary>Primary, first page and even pages, each a story of its own.</summary>
        Public ReadOnly Property Footers As WordCollection(Of HeaderFooter)
            Get
                Return New WordCollection(Of HeaderFooter)(Fmt.Footers.Select(Function(s) New HeaderFooter(s)))
            End Get
        End Property
    End Class

    Public Class HeaderFooter
        Private ReadOnly Story As Story

        Friend Sub New(story As Story)
            Me.Story = story
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Story, 0, Story.Text.Length)
            End Get
        End Property
    End Class

    ''' <summary>Read: the first section's; write: every section's.</summary>
    Public Class PageSetup
        Private ReadOnly Fmts As IList(Of SecFmt)

        Friend Sub New(fmts As IList(Of SecFmt))
            Me.Fmts = fmts
        End Sub

        Public Property Orientation As WdOrientation
            Get
                Return Fmts(0).Orientation
            End Get
            Set(value As WdOrientation)
                For Each f In Fmts
                    f.Orientation = value
                Next
            End Set
        End Property
    End Class
End Namespace
