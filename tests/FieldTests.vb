Imports Microsoft.Office.Interop.Word
Imports Xunit

Public Class FieldTests
    Private Shared Function Shown(text As String) As String
        ' Field in Host writes a field's start, separator and end as characters 19, 20 and 21;
        ' mapping them to "{", "|" and "}" keeps the expected strings readable.
        Return text.Replace(ChrW(19), "{").Replace(ChrW(20), "|").Replace(ChrW(21), "}")
    End Function

    ''' <summary>Two link fields as Word writes them, the second with \h.</summary>
    Private Shared Function WithLinks() As Document
        ' Gives two paragraphs: 金额{code|100}元 and {code|200}; the codes differ only in \r versus
        ' \h.
        Return Open("金额" & Field("LINK Excel.Sheet.12 old.xlsx \a \f 5 \r  \* MERGEFORMAT", "100") & "元", Field("LINK Excel.Sheet.12 old.xlsx \a \f 5 \h  \* MERGEFORMAT", "200"))
    End Function

    <Fact>
    Public Sub NumberingFieldsTypeTheirCodesAndCopyThem()
        ' Each pair is a button label and the text its first paragraph should hold after clicking
        ' with the caret at 0 in the empty line.
        For Each level In {("一级编号域", "{ AUTONUM list1 \n \* CHINESENUM3 }、"), ("二级编号域", "（{ AUTONUM list2 \s 1 \* CHINESENUM3 }）"),
                           ("三级编号域", "  { AUTONUM list3 \s 2 \* Arabic }、"), ("四级编号域", "（{ AUTONUM list4 \s 3 \* Arabic }）"), ("五级编号域", " { AUTONUM list5 \s 4 \* GB3 }")}
            ' A new Word per level, so each check sees exactly one field and a fresh clipboard.
            Dim d = Open("", "乙")
            Click(level.Item1, 0)
            Assert.Equal({level.Item2, "乙"}, Paragraphs().Select(AddressOf Shown))
            Assert.Equal(1, d.Fields.Count)
            Assert.Equal(level.Item2, Shown(App.Clipboard))
            Assert.True(App.ScreenUpdating)
        Next
    End Sub

    <Fact>
    Public Sub SequenceFieldIsCopiedAndPastedElsewhere()
        Dim d = Open("", "乙")
        Click("连续编号域", 0)
        ' Code.Text keeps the spaces around the code, which Shown then puts inside the braces.
        Assert.Equal(" seq list \n ", d.Fields(1).Code.Text)
        Assert.Equal("{ seq list \n }", Shown(App.Clipboard))
        ' Content.End - 1 is just before the last paragraph mark, i.e. after "乙", where the copied
        ' field is pasted as a second one.
        Click("粘贴链接域", d.Content.End - 1)
        Assert.Equal(2, d.Fields.Count)
        Assert.Equal({"{ seq list \n }", "乙{ seq list \n }"}, Paragraphs().Select(AddressOf Shown))
    End Sub

    <Fact>
    Public Sub UpdateRewritesLinkSwitchesAndReports()
        Dim d = WithLinks()
        ' True only if every listed answer was used in order; here a single Return closes the
        ' report.
        Assert.True(ClickAnswering("更新所有域", "独孤九剑:Return"))
        ' The example shows the rewrite: "\f 5 \r " becomes "\t" in the first code and "\f 5"
        ' becomes "\t" in the second, while \a, \h and \* MERGEFORMAT stay.
        Assert.Equal({"LINK Excel.Sheet.12 old.xlsx \a \t \* MERGEFORMAT", "LINK Excel.Sheet.12 old.xlsx \a \t \h  \* MERGEFORMAT"}, d.Fields.Select(Function(f) f.Code.Text))
        ' The result text 100 and the text after the field are left as they were.
        Assert.EndsWith("|100}元", Shown(Paragraphs()(0)))
        Open("甲")
        ' A document without fields still gets the report, and its text stays "甲".
        Assert.True(ClickAnswering("更新所有域", "独孤九剑:Return"))
        Assert.Equal({"甲"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub UnlinkAsksTwiceAndKeepsResults()
        WithLinks()
        ' Tab then Return picks the other button on the first question, so nothing is unlinked and
        ' both fields remain.
        Assert.True(ClickAnswering("断开链接域", "独孤九剑:Tab Return"))
        Assert.Equal(2, App.ActiveDocument.Fields.Count)
        ' Two confirmations and the report; each field is replaced by its result, so only the
        ' plain text 100 and 200 remain.
        Assert.True(ClickAnswering("断开链接域", "独孤九剑:Return", "独孤九剑:Return", "独孤九剑:Return"))
        Assert.Equal({"金额100元", "200"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub DeleteAsksTwiceAndRemovesFields()
        WithLinks()
        ' The first question is accepted and the second declined, so both fields survive.
        Assert.True(ClickAnswering("删除所有域", "独孤九剑:Return", "独孤九剑:Tab Return"))
        Assert.Equal(2, App.ActiveDocument.Fields.Count)
        Assert.True(ClickAnswering("删除所有域", "独孤九剑:Return", "独孤九剑:Return", "独孤九剑:Return"))
        ' Deleting takes each field with its result, leaving "金额元" and an empty second paragraph.
        Assert.Equal({"金额元", ""}, Paragraphs())
    End Sub

    <Fact>
    Public Sub LinkCodesAreListedInANewLandscapeDocument()
        Dim d = WithLinks()
        ' The list goes into a second document, which becomes the active one, while the source
        ' stays open.
        Click("列出链接域")
        Assert.Equal(2, App.Documents.Count)
        Assert.NotSame(d, App.ActiveDocument)
        ' Codes are numbered with four digits from 0001 and appear exactly as stored, switches and
        ' double spaces included.
        Assert.Equal({"【源文档名称】" & d.Name, "【源文档路径】" & d.FullName, "【0001域代码】LINK Excel.Sheet.12 old.xlsx \a \f 5 \r  \* MERGEFORMAT", "【0002域代码】LINK Excel.Sheet.12 old.xlsx \a \f 5 \h  \* MERGEFORMAT"}, Paragraphs().Take(4))
        Assert.Equal(WdOrientation.wdOrientLandscape, App.ActiveDocument.PageSetup.Orientation)
    End Sub

    <Fact>
    Public Sub LinkTextIsReplacedInEveryField()
        Dim d = WithLinks()
        ' Two input boxes ask for the text to find and then its replacement; "old.xlsx" becomes
        ' "new.xlsx" in both codes, switches untouched.
        Assert.True(ClickAnswering("替换链接域", "替换链接域:type old.xlsx", "替换链接域:type new.xlsx", "独孤九剑:Return"))
        Assert.All(d.Fields, Sub(f) Assert.StartsWith("LINK Excel.Sheet.12 new.xlsx \a \f 5", f.Code.Text))
        ' Return without typing leaves the text to find empty, so although x is given as
        ' replacement the codes keep new.xlsx.
        Assert.True(ClickAnswering("替换链接域", "替换链接域:Return", "替换链接域:type x", "独孤九剑:Return"))
        Assert.All(d.Fields, Sub(f) Assert.StartsWith("LINK Excel.Sheet.12 new.xlsx \a \f 5", f.Code.Text))
        Open("甲")
        ' With no fields only the report dialog appears.
        Assert.True(ClickAnswering("替换链接域", "独孤九剑:Return"))
    End Sub
End Class
