Imports Microsoft.Office.Interop.Word
Imports Xunit

Public Class TableTests
    ''' <summary>甲, then the 5×5 table of 插入纵向表格 from position 2.</summary>
    Private Function WithTable() As Document
        Dim d = Open("甲")
        Click("插入纵向表格", 1)
        Return d
    End Function

    Private Shared Function Style(b As Border) As String
        ' "none" when no line is drawn, otherwise the enum numbers of style and width, e.g. a
        ' single 1.5 pt line gives "1/12".
        Return If(b.LineStyle = WdLineStyle.wdLineStyleNone, "none", b.LineStyle & "/" & b.LineWidth)
    End Function

    ''' <summary>Top, left, bottom, right, horizontal, vertical; then row 1's bottom.</summary>
    Private Shared Function Lines(t As Table) As String()
        ' Borders -1 to -6 are top, left, bottom, right, inner horizontal and inner vertical; row
        ' 1's bottom border is appended as a seventh entry.
        Return Enumerable.Range(1, 6).Select(Function(i) Style(t.Borders(CType(-i, WdBorderType)))).Concat({Style(t.Rows(1).Borders(WdBorderType.wdBorderBottom))}).ToArray()
    End Function

    ''' <summary>
    ''' Single 1.5 pt top and bottom, no other lines, and a single 0.5 pt line under the head row.
    ''' </summary>
    Private Shared ReadOnly Thick As String() = {"1/12", "none", "1/12", "none", "none", "none", "1/4"}
    ''' <summary>
    ''' Like Thick, but top and bottom are double 0.5 pt lines ("7/4").
    ''' </summary>
    Private Shared ReadOnly DoubleThin As String() = {"7/4", "none", "7/4", "none", "none", "none", "1/4"}

    <Fact>
    Public Sub PortraitTableIsFilledAndLeavesTheOneAbove()
        Dim d = WithTable()
        ' Each cell holds row × column × 10000, so cell (3, 4) is 3 × 4 × 10000 = 120000 and cell
        ' (5, 5) is 250000.
        Assert.Equal("120000", d.Tables(1).Cell(3, 4).Range.Text)
        ' After inserting, the selection collapses to position 0.
        Assert.Equal({0, 0}, {App.Selection.Start, App.Selection.End})
        ' Content.End - 1 lies before the last paragraph mark, so the second table goes after the
        ' first, which stays Tables(1) with its values.
        Click("插入纵向表格", d.Content.End - 1)
        Assert.Equal({"10000", "20000", "250000"}, {d.Tables(1).Cell(1, 1).Range.Text, d.Tables(1).Cell(2, 1).Range.Text, d.Tables(2).Cell(5, 5).Range.Text})
        Assert.Equal("甲", Paragraphs()(0))
    End Sub

    <Fact>
    Public Sub ThreeLineStyleAlternatesEvenOutsideATable()
        Dim d = WithTable(), t = d.Tables(1)
        ' Position 5 falls inside the table; the first click gives the thick three-line style,
        ' bold head row and centred cells.
        Click("单表三线式", 5)
        Assert.Equal(Thick, Lines(t))
        Assert.True(t.Rows(1).HeadingFormat)
        Assert.Equal({-1, 0}, {t.Rows(1).Range.Font.Bold, t.Rows(2).Range.Font.Bold})
        Assert.Equal(WdCellVerticalAlignment.wdCellAlignVerticalCenter, t.Range.Cells.VerticalAlignment)
        Assert.Equal(WdParagraphAlignment.wdAlignParagraphCenter, t.Rows(5).Range.ParagraphFormat.Alignment)
        ' The same button on the same table switches to the double thin lines.
        Click("单表三线式", 5)
        Assert.Equal(DoubleThin, Lines(t))
        ' Position 0 is in 甲, outside any table, so no borders change and 甲 is left alone.
        Click("单表三线式", 0)
        Assert.Equal(DoubleThin, Lines(t))
        Assert.Equal("甲", Paragraphs()(0))
        ' The outside click still used up the thick turn of the shared flag, so this click gives
        ' DoubleThin again rather than Thick.
        Click("单表三线式", 5)
        Assert.Equal(DoubleThin, Lines(t))
    End Sub

    <Fact>
    Public Sub AllTablesShareTheStyleFlag()
        Dim d = WithTable()
        Click("插入纵向表格", d.Content.End - 1)
        ' Every table gets the thick style and centred cells at once.
        Click("全部三线式")
        Assert.Equal(Thick, Lines(d.Tables(1)))
        Assert.Equal(Thick, Lines(d.Tables(2)))
        Assert.Equal(WdCellVerticalAlignment.wdCellAlignVerticalCenter, d.Tables(2).Range.Cells.VerticalAlignment)
        ' The single-table button continues from the flag 全部三线式 left, so its next style is
        ' DoubleThin.
        Click("单表三线式", 5)
        Assert.Equal(DoubleThin, Lines(d.Tables(1)))
    End Sub

    <Fact>
    Public Sub TableParagraphsAreLeftAndTheHeadCentred()
        Dim d = WithTable(), t = d.Tables(1)
        Click("单表三线式", 5)
        ' A first-line indent is set by hand so the click has something to clear.
        t.Range.ParagraphFormat.CharacterUnitFirstLineIndent = 2
        Click("表格清段落", 5)
        ' The head row stays centred while the body rows turn left aligned with no first-line
        ' indent; the borders are left as they were.
        Assert.Equal(WdParagraphAlignment.wdAlignParagraphCenter, t.Rows(1).Range.ParagraphFormat.Alignment)
        Assert.Equal(WdParagraphAlignment.wdAlignParagraphLeft, t.Rows(2).Range.ParagraphFormat.Alignment)
        Assert.Equal(0F, t.Rows(3).Range.ParagraphFormat.CharacterUnitFirstLineIndent)
        Assert.Equal(Thick, Lines(t))
        ' At position 0, outside any table, the first paragraph is left aligned after the click.
        Click("表格清段落", 0)
        Assert.Equal(WdParagraphAlignment.wdAlignParagraphLeft, d.Paragraphs(1).Range.ParagraphFormat.Alignment)
    End Sub

    <Fact>
    Public Sub LandscapeTableGetsASectionOfItsOwn()
        Dim d = Open("AB", "", "CD")
        ' Position 3 is the empty second paragraph: "AB" at 0–1, its mark at 2.
        Click("插入横向表格", 3)
        ' The table gets its own landscape section between the portrait text before and after it.
        Assert.Equal({WdOrientation.wdOrientPortrait, WdOrientation.wdOrientLandscape, WdOrientation.wdOrientPortrait}, d.Sections.Select(Function(s) s.PageSetup.Orientation).ToArray())
        Dim t = d.Tables.Cast(Of Table).Single()
        ' The landscape table has 7 rows, and cell (7, 5) is empty.
        Assert.Equal({7, ""}, {t.Rows.Count, t.Cell(7, 5).Range.Text})
        Dim text = d.Content.Text
        ' ChrW(12) marks the section breaks in the text; the table must lie after the first and no
        ' later than the last.
        Assert.True(text.IndexOf(ChrW(12)) < t.Range.Start AndAlso t.Range.End <= text.LastIndexOf(ChrW(12)))
        Assert.Equal({"AB", "CD"}, {Paragraphs().First(), Paragraphs().Last()})
    End Sub

    <Fact>
    Public Sub RowNumbersSkipTheHead()
        Dim d = WithTable(), t = d.Tables(1)
        ' Position 60 is inside the table; the first column gets 1 to 4 in rows 2–5, the head
        ' keeps 10000 and other columns are untouched, e.g. (2, 2) still 40000.
        Click("首列插入序号", 60)
        Assert.Equal({"10000", "1", "2", "3", "4"}, Enumerable.Range(1, 5).Select(Function(r) t.Cell(r, 1).Range.Text).ToArray())
        Assert.Equal("40000", t.Cell(2, 2).Range.Text)
    End Sub

    <Fact>
    Public Sub FootersOfEverySectionAreFilledAndCleared()
        ' ChrW(12) in the file splits the text into two sections.
        Dim d = Open("甲" & ChrW(12) & "乙")
        Click("添加页脚")
        Dim footers = d.Sections.SelectMany(Function(s) s.Footers).ToArray()
        ' Two sections with three footers each make six, and every one is filled.
        Assert.Equal(6, footers.Length)
        Assert.All(footers, Sub(f) Assert.StartsWith("地址：示例市示例路1号示例大厦三层", f.Range.Text))
        Assert.All(footers, Sub(f) Assert.Equal(0F, f.Range.ParagraphFormat.CharacterUnitFirstLineIndent))
        Click("删除页脚")
        ' Cleared footers hold only their paragraph mark.
        Assert.All(d.Sections.SelectMany(Function(s) s.Footers), Sub(f) Assert.Equal(vbCr, f.Range.Text))
    End Sub
End Class
