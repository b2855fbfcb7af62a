' The example host: it plays Word's part for the add-in. It creates the stand-in Word application,
' opens the user's text files, starts the add-in, applies the options in the order given and prints
' each open document.
'   WordHost FILE... [--select START END] [--click LABEL]...
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Tools.Ribbon

Public Module WordHost
    Public Function Main(args As String()) As Integer
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        Dim app As New Application(), i = 0
        ' Leading arguments up to the first one starting with "--" are opened as documents in
        ' order; everything after them is read as options, so a file named after the options would
        ' be rejected as an unknown option.
        While i < args.Length AndAlso Not args(i).StartsWith("--")
            app.Documents.Open(args(i))
            i += 1
        End While
        Dim ribbon = Start(app)
        ' Only the first tab is described, but the control and image counts come from Controls,
        ' which walks every tab.
        Dim tab = ribbon.Tabs(0), all = Controls(ribbon)
        Console.WriteLine("Ribbon {0} loaded: tab {1}, groups {2}; {3} controls, {4} images.", ribbon.Name, tab.Label,
            String.Join(" ", tab.Groups.Select(Function(g) g.Label)), all.Count, all.Where(Function(c) c.Image IsNot Nothing).Count)
        ' Each option consumes its own arguments: "--select 3 7 --click Copy" advances i by 3 and
        ' then by 2, and the options are applied in the order given.
        While i < args.Length
            If args(i) = "--select" Then
                app.Selection.SetRange(CInt(args(i + 1)), CInt(args(i + 2)))
                i += 3
            ElseIf args(i) = "--click" Then
                Click(ribbon, args(i + 1))
                i += 2
            Else
                Console.Error.WriteLine("Unknown option " & args(i))
                ' Exit code 2 ends the run before any document is printed; a normal run returns 0.
                Return 2
            End If
        End While
        For Each d In app.Documents
            Print(app, d)
        Next
        If app.Clipboard <> "" Then Console.WriteLine("Clipboard: " & Visible(app.Clipboard))
        If app.HasQuit Then Console.WriteLine("Word has quit.")
        Return 0
    End Function

    ''' <summary>Starts the add-in as Word does and returns its ribbon.</summary>
    Public Function Start(app As Application) As RibbonBase
        Return New evnelin.ThisAddIn(app).CreateRibbonObjects()(0)
    End Function

    ''' <summary>
    ''' Menu items are added right after their menu, one level deep, so a menu nested inside a menu
    ''' contributes only itself.
    ''' </summary>
    Public Function Controls(ribbon As RibbonBase) As List(Of RibbonControl)
        Dim res As New List(Of RibbonControl)
        For Each g In ribbon.Tabs.SelectMany(Function(t) t.Groups)
            For Each c In g.Items
                res.Add(c)
                If TypeOf c Is RibbonMenu Then res.AddRange(DirectCast(c, RibbonMenu).Items)
            Next
        Next
        Return res
    End Function

    ''' <summary>Clicks the button with that label or Name; as Office does, a handler's exception is reported.</summary>
    Public Sub Click(ribbon As RibbonBase, label As String)
        ' The first match in Controls order wins, so a label shared by two buttons always clicks
        ' the earlier one.
        Dim button = Controls(ribbon).OfType(Of RibbonButton).FirstOrDefault(Function(c) c.Label = label OrElse c.Name = label)
        Try
            ' The missing-button case is thrown inside the Try so it is reported in the same line
            ' format as a handler's exception, and later options still run.
            If button Is Nothing Then Throw New ArgumentException("No button " & label)
            button.PerformClick()
        Catch ex As Exception
            Console.WriteLine("[{0}] {1}: {2}", label, ex.GetType().Name, ex.Message)
        End Try
    End Sub

    ''' <summary>Fields as {code|result}, bold as **text**.</summary>
    Private Function Visible(text As String) As String
        Return text.Replace(ChrW(19), "{").Replace(ChrW(20), "|").Replace(ChrW(21), "}").Replace(vbCr, "¶")
    End Function

    Private Sub Print(app As Application, d As Document)
        Console.WriteLine("=== {0}{1}", d.FullName, If(d Is app.ActiveDocument, " (active)", ""))
        ' Each row's Range.End - 2 is the offset of its last carriage return. For the text "a",
        ' CR, 7, "b", CR, 7, CR, 7 of a two-cell row, the row ends at 8, so offset 6 ends the
        ' printed line "a | b |" and the other cell ends become " | ".
        Dim rowEnds As New HashSet(Of Integer)
        For Each t In d.Tables
            For r = 1 To t.Rows.Count
                rowEnds.Add(t.Rows(r).Range.End - 2)
            Next
        Next
        Dim text = d.Content.Text, line As New Text.StringBuilder, bold = False
        For i = 0 To text.Length - 1
            Dim c = text(i)
            ' A paragraph mark or section break closes any open bold run, so ** never spans two
            ' printed lines.
            If c = vbCr OrElse c = ChrW(12) Then
                If bold Then line.Append("**")
                bold = False
                If c = ChrW(12) Then line.Append("<section break>")
                If i + 1 < text.Length AndAlso text(i + 1) = ChrW(7) Then
                    i += 1
                    If Not rowEnds.Contains(i - 1) Then
                        line.Append(" | ")
                        Continue For
                    End If
                End If
                Console.WriteLine(line.ToString().TrimEnd())
                line.Clear()
                Continue For
            End If
            ' Bold is read one character at a time, and ** is added at each change: "ab" with only
            ' b bold prints as "a**b**".
            If (d.Range(i, i + 1).Font.Bold <> 0) <> bold Then
                bold = Not bold
                line.Append("**")
            End If
            line.Append(Visible(c))
        Next
        Dim k = 0, last = "", from = 0
        ' The trailing Nothing flushes the last run. Neighbouring paragraphs with equal attributes
        ' are grouped, and runs with no attributes print nothing: centred paragraphs 1-2 followed
        ' by a plain paragraph 3 give one line, "paragraphs 1-2, wdAlignParagraphCenter".
        For Each p In d.Paragraphs.Concat({Nothing})
            k += 1
            Dim attrs = ""
            If p IsNot Nothing Then
                Dim f = p.Range.ParagraphFormat
                If f.CharacterUnitFirstLineIndent <> 0 OrElse f.FirstLineIndent <> 0 Then attrs &= String.Format(", first-line indent {0} chars ({1} pt)", f.CharacterUnitFirstLineIndent, f.FirstLineIndent)
                If f.Alignment <> WdParagraphAlignment.wdAlignParagraphLeft Then attrs &= ", " & f.Alignment.ToString()
                If p.OutlineLevel <> WdOutlineLevel.wdOutlineLevelBodyText Then attrs &= ", " & p.OutlineLevel.ToString()
            End If
            If attrs <> last Then
                If last <> "" Then Console.WriteLine("  paragraphs {0}-{1}{2}", from, k - 1, last)
                last = attrs
                from = k
            End If
        Next
        k = 0
        For Each t In d.Tables
            k += 1
            Console.WriteLine("  table {0}: {1} rows, borders {2}; cells {3}", k, t.Rows.Count, Borders(t.Borders), t.Range.Cells.VerticalAlignment)
            For r = 1 To t.Rows.Count
                ' A row is listed only when it is a heading row or has borders of its own.
                If t.Rows(r).HeadingFormat OrElse Borders(t.Rows(r).Borders) <> "" Then Console.WriteLine("    row {0}:{1} {2}", r, If(t.Rows(r).HeadingFormat, " heading", ""), Borders(t.Rows(r).Borders))
            Next
        Next
        k = 0
        For Each s In d.Sections
            k += 1
            Console.WriteLine("  section {0}: {1}", k, s.PageSetup.Orientation)
            For Each f In s.Footers
                ' Footers holding only their empty paragraph mark are skipped.
                If f.Range.Text <> vbCr Then Console.WriteLine("    footer: " & Visible(f.Range.Text.TrimEnd(ChrW(13))))
            Next
        Next
        For Each b In d.Bookmarks
            Console.WriteLine("  bookmark {0}: {1}-{2}", b.Name, b.Range.Start, b.Range.End)
        Next
        If d Is app.ActiveDocument Then Console.WriteLine("  selection {0}-{1}, scrolled {2}%", app.Selection.Start, app.Selection.End, app.ActiveWindow.ActivePane.VerticalPercentScrolled)
    End Sub

    Private Function Borders(b As Borders) As String
        Dim res As New List(Of String)
        ' The range from wdBorderVertical to wdBorderTop covers six border types. The substrings
        ' strip the "wdBorder", "wdLineStyle" and "wdLineWidth" prefixes, so wdLineWidth050pt
        ' becomes Val("050pt") / 100 = 0.5pt.
        For t = WdBorderType.wdBorderVertical To WdBorderType.wdBorderTop
            If b(t).LineStyle <> WdLineStyle.wdLineStyleNone Then res.Add(String.Format("{0} {1} {2}pt", t.ToString().Substring(8), b(t).LineStyle.ToString().Substring(11), Val(b(t).LineWidth.ToString().Substring(11)) / 100))
        Next
        Return String.Join(", ", res)
    End Function
End Module
