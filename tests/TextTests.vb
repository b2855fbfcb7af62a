Imports Microsoft.Office.Interop.Word
Imports Xunit

Public Class TextTests
    <Fact>
    Public Sub KeyListNumbersBindingsThenFieldShortcuts()
        Open("甲")
        ' The two bindings added here come first; "Normal.NewMacros.Foo" is listed as Foo.
        App.KeyBindings.Add("Alt+Q", "Normal.NewMacros.Foo")
        App.KeyBindings.Add("Ctrl+1", "Bar")
        Click("独孤九剑")
        Dim p = Paragraphs()
        ' Numbering carries on past the 原生快捷键 heading, so the first native shortcut is 003.
        Assert.Equal({"独孤九剑 快捷键列表", "001.【Alt+Q】:  Foo", "002.【Ctrl+1】:  Bar", "原生快捷键", "003.【F9】:  更新域"}, p.Take(5))
        ' With the heading at index 3, entries 003 to 009 sit at indexes 4 to 10.
        Assert.Equal("009.【Ctrl+Shift+F11】:  解除锁定域", p(10))
        ' Range(0, 10) is exactly the title "独孤九剑 快捷键列表", which is bold.
        Assert.Equal(-1, App.ActiveDocument.Range(0, 10).Font.Bold)
        ' The list opens in a second document with the caret at its start.
        Assert.Equal({2, 0}, {App.Documents.Count, App.Selection.Start})
    End Sub

    <Fact>
    Public Sub FieldShortcutListStartsAtOne()
        Open("甲")
        Click("域的快捷键")
        Dim p = Paragraphs()
        ' This list has its title at index 0 and numbers from 001, so 007 is at index 7.
        Assert.Equal({"域的快捷键", "001.【F9】:  更新域"}, p.Take(2))
        Assert.Equal("007.【Ctrl+Shift+F11】:  解除锁定域", p(7))
    End Sub

    <Fact>
    Public Sub TopAndBottomMoveTheCaretAndScroll()
        Open("甲", "乙")
        Click("文档底部", 1)
        ' The text "甲", mark, "乙", mark spans 0–3, so bottom is 3, just before the final mark, and
        ' the view scrolls fully down.
        Assert.Equal({3, 3, 100}, {App.Selection.Start, App.Selection.End, App.ActiveWindow.ActivePane.VerticalPercentScrolled})
        Click("文档顶部")
        Assert.Equal({0, 0, 0}, {App.Selection.Start, App.Selection.End, App.ActiveWindow.ActivePane.VerticalPercentScrolled})
    End Sub

    <Fact>
    Public Sub NextParagraphIsSelected()
        Open("一", "二", "三")
        Click("段落跳转", 0)
        ' From the caret in "一" the whole next paragraph, "二" and its mark, 2 to 4, is selected.
        Assert.Equal({2, 4}, {App.Selection.Start, App.Selection.End})
    End Sub

    <Fact>
    Public Sub BookmarksAreNamedAfterTheSelection()
        Dim d = Open("标题", "2023年报告", "第1章 总则")
        Click("添加书签", 0, 2)
        ' The same selection again gets a 1 appended, because 标题 already exists.
        Click("添加书签", 0, 2)
        ' Range 3–10 is "2023年报告"; the leading digits are dropped, giving 年报告.
        Click("添加书签", 3, 10)
        ' Range 11–17 is "第1章 总则"; the space is removed, giving 第1章总则.
        Click("添加书签", 11, 17)
        ' An empty selection gets the default name 书签.
        Click("添加书签", 1)
        Assert.Equal({"标题", "标题1", "年报告", "第1章总则", "书签"}, d.Bookmarks.Select(Function(b) b.Name))
        Assert.Equal({3, 10}, {d.Bookmarks(3).Range.Start, d.Bookmarks(3).Range.End})
        ' A name over Word's 40 characters is cut to them; with no document the click returns.
        d = Open(New String("甲"c, 45))
        ' Run on a task with a timeout, so a hang fails the test instead of blocking it.
        Assert.True(Task.Run(Sub() Click("添加书签", 0, 45)).Wait(10000))
        Assert.Equal(New String("甲"c, 40), d.Bookmarks.Single().Name)
        d.Close()
        ' After the close no document is open, and the click must still return.
        Assert.True(Task.Run(Sub() Click("添加书签")).Wait(10000))
    End Sub

    <Fact>
    Public Sub FirstLineIndentToggles()
        Dim d = Open("甲乙", "丙")
        ' Only the paragraph holding the caret gets a two-character first-line indent; "丙" keeps
        ' 0.
        Click("切换首行缩进", 1)
        Assert.Equal({2.0F, 2.0F, 0F}, {d.Paragraphs(1).Range.ParagraphFormat.CharacterUnitFirstLineIndent, d.Paragraphs(1).Range.ParagraphFormat.FirstLineIndent, d.Paragraphs(2).Range.ParagraphFormat.CharacterUnitFirstLineIndent})
        Click("切换首行缩进", 1)
        Assert.Equal(0F, d.Paragraphs(1).Range.ParagraphFormat.CharacterUnitFirstLineIndent)
    End Sub

    <Fact>
    Public Sub SpacesAreTrimmedAtBothEnds()
        Open("  甲乙  ", "  丙 ", " 丁 ")
        ' The selection 0–12 covers "  甲乙  " (0–6) and "  丙 " (7–11); " 丁 " starts at 12, so it is
        ' left untouched.
        Click("删除首尾空格", 0, 12)
        Assert.Equal({"甲乙", "丙", " 丁 "}, Paragraphs())
    End Sub

    <Fact>
    Public Sub EmptyParagraphsGoAndSpacesStay()
        Open("甲", "", "乙", "", "", " ", "丙")
        Click("删除空白段落")
        ' Only paragraphs with no characters go; " " holds a space and stays.
        Assert.Equal({"甲", "乙", " ", "丙"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub TextIsInsertedIntoEachSelectedParagraph()
        Open("甲乙", "丙丁", "戊")
        ' 0–6 covers "甲乙" and "丙丁" with their marks; "戊" starts at 6 and is excluded.
        App.Selection.SetRange(0, 6)
        Assert.True(ClickAnswering("插入文本到段前", "批量插入文本到段前:type A"))
        ' The first answer is a 1-based position: "A甲乙" with B at position 2 becomes "AB甲乙".
        Assert.True(ClickAnswering("插入文本到段中", "批量插入文本到段中:type 2", "批量插入文本到段中:type B"))
        Assert.True(ClickAnswering("插入文本到段后", "批量插入文本到段后:type C"))
        Assert.Equal({"AB甲乙C", "AB丙丁C", "戊"}, Paragraphs())
        ' Return with no text inserts nothing.
        Assert.True(ClickAnswering("插入文本到段前", "批量插入文本到段前:Return"))
        Assert.Equal({"AB甲乙C", "AB丙丁C", "戊"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub HeadingButtonsNumberEachLevel()
        Open("甲", "乙", "丙", "丁", "戊")
        ' Each selection starts inside the paragraph to number even as the prefixes shift text,
        ' e.g. 10 is 丙's mark once "一、甲" and "（一）乙" have moved 丙 to 9.
        Click("一级编号", 0, 1)
        Click("二级编号", 4, 5)
        Click("三级编号", 10, 11)
        Click("四级编号", 14, 15)
        Click("一级编号", 19, 20)
        ' The second 一级编号 continues the level-1 count with 二.
        Assert.Equal({"一、甲", "（一）乙", "1、丙", "（1）丁", "二、戊"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub RefreshRenumbersAndRestartsDeeperLevels()
        Open("一、甲", "（一）乙", "三、丙", "（五）丁", "正文", "十一、戊", "（十一）己", "11、庚", "（11）辛")
        Click("刷新编号")
        ' Level-1 heads renumber in order (三→二, 十一→三), and each deeper level restarts at one after
        ' a higher head, e.g. "（五）丁" becomes "（一）丁"; "正文" is kept.
        Assert.Equal({"一、甲", "（一）乙", "二、丙", "（一）丁", "正文", "三、戊", "（一）己", "1、庚", "（1）辛"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub TextIsDeletedFromEachSelectedParagraph()
        Open("12甲乙", "34丙丁", "戊")
        ' 0–10 covers "12甲乙" (0–4) and "34丙丁" (5–9); "戊" at 10 is excluded.
        App.Selection.SetRange(0, 10)
        Assert.True(ClickAnswering("删除段前文本", "批量删除段前文本:type 2"))
        Assert.Equal({"甲乙", "丙丁", "戊"}, Paragraphs())
        ' Four characters are gone, so the selection shrinks from 0–10 to 0–6.
        Assert.Equal({0, 6}, {App.Selection.Start, App.Selection.End})
        ' One character is taken from each end: "甲乙" becomes "甲".
        Assert.True(ClickAnswering("删除段后文本", "批量删除段文本:type 1"))
        Assert.Equal({"甲", "丙", "戊"}, Paragraphs())
        ' A count that is not a number leaves the text unchanged.
        Assert.True(ClickAnswering("删除段前文本", "批量删除段前文本:type x"))
        Assert.Equal({"甲", "丙", "戊"}, Paragraphs())
        Open("甲乙丙丁")
        App.Selection.SetRange(0, 4)
        ' A 1-based start and a count: from character 2, two characters, so "乙丙" goes.
        Assert.True(ClickAnswering("删除段中文本", "批量删除段中文本:type 2", "批量删除段中文本:type 2"))
        Assert.Equal({"甲丁"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub HeadingLevelsFollowTheMarkers()
        Dim d = Open("一、甲", "正文", "（一）乙", "1、丙", "（1）丁", "十一、戊", "（11）己")
        Click("识别级次")
        ' "一、" marks level 1, "（一）" level 2, "1、" level 3, "（1）" level 4 and other text body;
        ' multi-digit markers such as "十一、" and "（11）" count too.
        Assert.Equal({WdOutlineLevel.wdOutlineLevel1, WdOutlineLevel.wdOutlineLevelBodyText, WdOutlineLevel.wdOutlineLevel2, WdOutlineLevel.wdOutlineLevel3, WdOutlineLevel.wdOutlineLevel4, WdOutlineLevel.wdOutlineLevel1, WdOutlineLevel.wdOutlineLevel4}, d.Paragraphs.Select(Function(p) p.OutlineLevel).ToArray())
    End Sub

    <Fact>
    Public Sub StatementHeadsTurnBold()
        Dim d = Open("【事项表述】说明", "【相关政策】条款", "【管理建议】建议")
        Click("加粗表述")
        ' Only the six-character 【…】 heads turn bold; the second paragraph starts at 9 after
        ' "【事项表述】说明" and its mark.
        Assert.Equal({-1, 0, -1, 0, -1, 0}, {d.Range(0, 6).Font.Bold, d.Range(6, 8).Font.Bold, d.Range(9, 15).Font.Bold, d.Range(15, 17).Font.Bold, d.Range(18, 24).Font.Bold, d.Range(24, 26).Font.Bold})
        Assert.Equal({"【事项表述】说明", "【相关政策】条款", "【管理建议】建议"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub SelectedNumberGetsSeparators()
        Open("1234567.891", "abc")
        ' 1234567.891 gets separators and two decimals; 13–16 is "bc" with its mark, holding no
        ' number, so "abc" stays.
        Click("添加千分符", 0, 11)
        Click("添加千分符", 13, 16)
        Assert.Equal({"1,234,567.89", "abc"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub NumbersInTheSelectionGetSeparators()
        Open("12345、67890", "12345")
        Click("选择千分符", 0, 11)
        ' Every number in 0–11 gets separators and two decimals, the second paragraph is outside,
        ' and the selection grows to 19 to cover the new text.
        Assert.Equal({"12,345.00、67,890.00", "12345"}, Paragraphs())
        Assert.Equal({0, 19}, {App.Selection.Start, App.Selection.End})
    End Sub

    <Fact>
    Public Sub AllNumbersGetSeparatorsButCodes()
        Open("合计1234567元", "单价12345.678元", "编号012345", "电话1234")
        Click("全部千分符")
        ' Amounts get separators and two decimals (12345.678 → 12,345.68), while "编号012345" and
        ' "电话1234" stay as they are.
        Assert.Equal({"合计1,234,567.00元", "单价12,345.68元", "编号012345", "电话1234"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub DatesBecomeChinese()
        Open("2017.10.8", "2024.12.25", "abc")
        ' 21–24 is "abc", which stays; 10–20 is "2024.12.25", written in Chinese numerals with 〇
        ' for zero.
        Click("中文大写日期", 21, 24)
        Click("中文大写日期", 10, 20)
        Click("中文标准日期", 0, 9)
        Assert.Equal({"2017年10月8日", "二〇二四年十二月二十五日", "abc"}, Paragraphs())
        ' Ten becomes 十 and the year goes digit by digit, so 2017.10.8 gives 二〇一七年十月八日.
        Open("2017.10.8")
        Click("中文大写日期", 0, 9)
        Assert.Equal({"二〇一七年十月八日"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub PolicyNumberGoesInItsOwnParagraph()
        Open("甲", "乙")
        ' With the caret at 2, the start of 乙, an empty paragraph and the template paragraph go
        ' before 乙.
        Click("政策文号", 2)
        Assert.Equal({"甲", "", "《通知》（*〔20xx〕x号）", "乙"}, Paragraphs())
    End Sub

    <Fact>
    Public Sub ReportSwitchesFirmAndCodes()
        Open("甲方事务所出具甲审字[2024]1号，标准Q/ABCD-2020", "甲方事务所")
        Click("切换报告")
        ' 甲方 and 甲审字 become 乙方 and 乙审字, and "Q/ABCD" becomes three spaces then "EFGH".
        Assert.Equal({"乙方事务所出具乙审字[2024]1号，标准   EFGH-2020", "乙方事务所"}, Paragraphs())
    End Sub
End Class
