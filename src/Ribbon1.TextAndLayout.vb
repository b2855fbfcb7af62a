' Adds Word ribbon actions that work on the active document or the current selection through
' Globals.ThisAddIn.Application: number reformatting, empty-paragraph removal, selection and
' indent toggles, section and table insertion, SEQ and other field edits, footer text, plain-text
' paste, and saving or closing the other open documents. The four fields below keep toggle state
' between clicks, so the same button alternates or cycles its behaviour on successive presses.
' Most handlers turn on On Error Resume Next, so a Word call that fails is skipped and the steps
' after it still run.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class Ribbon1
    Inherits RibbonBase

#Region ""

    ''' <summary>
    ''' Each flag records which half of a two-way toggle runs next; all start False, so the first
    ''' paragraph jump goes to the end, the first indent click sets the indent, and the first
    ''' select-to-end click selects to the document end.
    ''' </summary>
    Private DuanShouDuanWeiMoShi, QieHuanSuoJinMoShi, XuanZeDaoDiMoShi As Boolean
    ''' <summary>
    ''' Cycles 0, 1, 2, then back to 0 in 选择全文, one step per call, whatever the selection has become
    ''' in between.
    ''' </summary>
    Private XuanZeQuanWenMoShi As Byte
#End Region

#Region "Tab 页" '************************************************************************************************************************************


#Region "文本"

    ''' <summary>
    ''' Rewrites every run of 5 to 15 digits in the whole document that does not start with 0 as a
    ''' number with thousands separators and two decimals, taking in a following decimal point and
    ''' its digits. After each match the search range is rebuilt from just past it to the current
    ''' document end, so the length changes made by each replacement are accounted for.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As RibbonControlEventArgs) Handles Button20.Click
        Dim a As Word.Application
        Dim s, e2 As Long, i As Byte
        Dim Rng As Word.Range
        a = Globals.ThisAddIn.Application
        On Error Resume Next
        s = 0
DoAgain:
        ' Read again on every pass because each replacement makes the document longer.
        e2 = a.ActiveDocument.Content.End
        Rng = a.ActiveDocument.Range(s, e2)
        With Rng.Find
            .ClearFormatting()
            .Text = "[0-9]{5,15}"
            .MatchWildcards = True
            ' Each match jumps back to DoAgain, so Execute runs only once per rebuilt range; the
            ' routine ends when Execute finds nothing.
            Do While .Execute
                i = 2
                ' The first character is compared with 0 as a number, so runs with a leading zero,
                ' such as 00012345, are left unchanged.
                If Not Left(Rng.Text, 1) = 0 Then
                    ' i counts characters after the match: with "123456.78x", character 1 is the
                    ' dot, i rises from 2 to 4 while characters 2 and 3 are digits, and End grows
                    ' by 3 to cover ".78".
                    If Rng.Next(Word.WdUnits.wdCharacter, 1).Text = "." Then
                        GoTo CheckNext
Chongfu:
                        i = i + 1
CheckNext:
                        If Rng.Next(Unit:=Word.WdUnits.wdCharacter, Count:=i).Text Like "#" Then GoTo Chongfu
                        Rng.SetRange(Rng.Start, Rng.End + i - 1)
                    End If
                    Dim myNumber As Double
                    ' The digit text is converted to Double on assignment; Format then rounds to
                    ' two places, so "123456.789" becomes "123,456.79".
                    myNumber = Rng.Text
                    Rng.Text = Format(myNumber, "#,##0.00")
                End If
                ' The next search starts one character past the rewritten text.
                s = Rng.End + 1
                GoTo DoAgain
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Performs the same number rewrite as Button20 but only inside the current selection. zishu1
    ''' and zishu2 add up each match's length before and after replacement, so the selection end
    ''' moves by their difference: a selection ending at 100 that has "1234567" (7 characters)
    ''' replaced by "1,234,567.00" (12) now ends at 105.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As RibbonControlEventArgs) Handles Button21.Click
        Dim a As Word.Application
        Dim Doc As Word.Document
        Dim Sel As Word.Selection
        Dim Rng As Word.Range
        Dim i As Byte

        Dim s As Long, e2 As Long         '文档范围
        Dim se As Long, ee As Long        '查找到的范围
        Dim zishu1, zishu2 As Long        '设置小数点前面时的字数以及设置后的字数

        a = Globals.ThisAddIn.Application
        Doc = a.ActiveDocument
        Sel = a.Selection
        Rng = Sel.Range

        se = Sel.Range.Start : s = se
        ee = Sel.Range.End : e2 = ee

Loop1:
        ' On the first pass both totals are 0, so the range is exactly the original selection.
        Rng.SetRange(s, e2 + zishu2 - zishu1)    '由于文字变动，需要设置范围
        With Rng.Find
            .ClearFormatting()
            .Text = "[0-9]{5,15}"
            .MatchWildcards = True
            Do While .Execute
                i = 2
                If Not Left(Rng.Text, 1) = 0 Then
                    If Rng.Next(Word.WdUnits.wdCharacter, 1).Text = "." Then
                        GoTo CheckNext
Chongfu:
                        i = i + 1
CheckNext:
                        If Rng.Next(Unit:=Word.WdUnits.wdCharacter, Count:=i).Text Like "#" Then GoTo Chongfu
                        Rng.SetRange(Rng.Start, Rng.End + i - 1)
                    End If
                    zishu1 = zishu1 + Rng.Text.Length       '累计替换之前的字符长度
                    Dim myNumber As Object = CDbl(Rng.Text)
                    Rng.Text = Format(myNumber, "#,##0.00")
                    zishu2 = zishu2 + Rng.Text.Length       '累计替换之后的字符长度
                End If
                s = Rng.End + 1
                ' A search range that starts at or past the end would be empty, and Word searches
                ' an empty range on to the end of the document.
                If s >= e2 + zishu2 - zishu1 Then Exit Do
                GoTo Loop1
            Loop
        End With
        ' Reselects from the original start to the adjusted end so that the whole rewritten span
        ' is shown.
        Rng.SetRange(se, e2 + zishu2 - zishu1)
        Rng.Select()
    End Sub

    ''' <summary>
    ''' Deletes every paragraph whose text is a single character, that is, only its paragraph mark.
    ''' It walks from the last paragraph to the first so that deleting one does not shift the
    ''' indexes still to be visited.
    ''' </summary>
    Private Sub Button28_Click(sender As Object, e As RibbonControlEventArgs) Handles Button28.Click
        Dim a As Word.Application
        Dim Doc As Word.Document
        Dim i, j, s As Long
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        Doc = a.ActiveDocument
        j = Doc.Paragraphs.Count
        For i = j To 1 Step -1
            s = Len(Doc.Paragraphs.Item(i).Range.Text)
            If s = 1 Then
                Doc.Paragraphs.Item(i).Range.Delete()
            End If
        Next i
    End Sub

#End Region

#Region "选择"

    ''' <summary>
    ''' Expands the selection to the paragraph and then alternates between HomeKey and EndKey on
    ''' each call. Screen updating is off while it runs, so the expanded selection is never drawn.
    ''' </summary>
    Private Sub 跳转段首段尾()
        Dim A As Word.Application
        Dim Sel As Word.Selection
        On Error Resume Next
        A = Globals.ThisAddIn.Application
        A.ScreenUpdating = False
        Sel = A.Selection
        Sel.Expand(Word.WdUnits.wdParagraph)
        If DuanShouDuanWeiMoShi Then
            Sel.HomeKey()
            DuanShouDuanWeiMoShi = False
        Else
            Sel.EndKey()
            DuanShouDuanWeiMoShi = True
        End If
        A.ScreenUpdating = True
    End Sub

    ''' <summary>
    ''' Toggles the first-line indent of the selected paragraphs between 2 character units and none.
    ''' </summary>
    Private Sub Button30_Click(sender As Object, e As RibbonControlEventArgs) Handles Button30.Click
        Dim a As Word.Application
        Dim Sel As Word.Selection
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        Sel = a.Selection
        Sel.Expand(Word.WdUnits.wdParagraph)
        If QieHuanSuoJinMoShi Then
            ' Both the character-unit value and the point value are cleared, so neither one leaves
            ' an indent behind.
            Sel.ParagraphFormat.CharacterUnitFirstLineIndent = 0
            Sel.ParagraphFormat.FirstLineIndent = 0
            QieHuanSuoJinMoShi = False
        Else
            ' The point indent first: setting it clears the character-unit one.
            Sel.ParagraphFormat.FirstLineIndent = 2
            Sel.ParagraphFormat.CharacterUnitFirstLineIndent = 2
            QieHuanSuoJinMoShi = True
        End If
    End Sub

    ''' <summary>
    ''' Inside a table it selects the whole column of the current cell and leaves the toggle
    ''' unchanged. Elsewhere it alternates between selecting from the selection start to the
    ''' document end and from that start to the end of its own paragraph.
    ''' </summary>
    Private Sub 选择到底()
        Dim Doc As Word.Document
        Dim A As Word.Application
        Dim Rng1 As Word.Range
        Dim s, e As Long
        A = Globals.ThisAddIn.Application
        On Error Resume Next
        With A
            If .Selection.Information(Word.WdInformation.wdWithInTable) Then
                .Selection.Expand(Word.WdUnits.wdCell)
                .Selection.SelectColumn()
            Else
                Rng1 = .Selection.Range
                s = Rng1.Start
                If XuanZeDaoDiMoShi Then
                    ' The range is collapsed to its start before expanding, so only the paragraph
                    ' that holds the start is taken, not every paragraph in the old selection.
                    Rng1.SetRange(s, s)
                    Rng1.Expand(Word.WdUnits.wdParagraph)
                    e = Rng1.End
                    XuanZeDaoDiMoShi = False
                Else
                    e = .ActiveDocument.Content.End
                    XuanZeDaoDiMoShi = True
                End If
                Doc = .ActiveDocument
                Rng1 = Doc.Range(s, e)
                Rng1.Select()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Widens the selection one level per call: first the line, then the paragraph followed by the
    ''' table, then the whole story, and after that the cycle starts again.
    ''' </summary>
    Private Sub 选择全文()
        Dim A As Word.Application
        Dim Sel As Word.Selection
        On Error Resume Next
        A = Globals.ThisAddIn.Application
        With A
            If XuanZeQuanWenMoShi = 0 Then
                Sel = .Selection
                Sel.Expand(Word.WdUnits.wdLine)
                XuanZeQuanWenMoShi = 1
            Else
                If XuanZeQuanWenMoShi = 1 Then
                    Sel = .Selection
                    Sel.Expand(Word.WdUnits.wdParagraph)
                    Sel = .Selection
                    Sel.Expand(Word.WdUnits.wdTable)
                    XuanZeQuanWenMoShi = 2
                Else
                    If XuanZeQuanWenMoShi = 2 Then
                        Sel = .Selection
                        Sel.Expand(Word.WdUnits.wdStory)
                        XuanZeQuanWenMoShi = 0
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Selects the paragraph after the current one: it expands to the paragraph, collapses to its
    ''' end (0 is wdCollapseEnd), and expands again, so a cursor in paragraph 3 ends with paragraph
    ''' 4 selected.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As RibbonControlEventArgs) Handles Button33.Click
        Dim a As Word.Application
        Dim Sel As Word.Selection
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        Sel = a.Selection
        Sel.Expand(Word.WdUnits.wdParagraph)
        Sel.Collapse(0)
        Sel.Expand(Word.WdUnits.wdParagraph)
    End Sub

#End Region

#Region "页面"

    ''' <summary>
    ''' Adds two next-page section breaks with a paragraph between them, which creates a separate
    ''' section, and moves the cursor back into it. It then flips that section's orientation between
    ''' portrait and landscape and adds a fixed-width table of 7 rows and 5 columns at the cursor.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As RibbonControlEventArgs) Handles Button34.Click
        Dim a As Word.Application
        a = Globals.ThisAddIn.Application
        With a
            With .Selection
                .InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
                .Collapse(0)
                .InsertParagraphAfter()
                .Collapse(0)
                .InsertBreak(Word.WdBreakType.wdSectionBreakNextPage)
                .Delete(Word.WdUnits.wdCharacter, 1)
                .MoveLeft(Word.WdUnits.wdCharacter, 1)
                If .PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait Then
                    .PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
                Else
                    .PageSetup.Orientation = Word.WdOrientation.wdOrientPortrait
                End If
            End With
            .ActiveDocument.Tables.Add(.Selection.Range, 7, 5, Word.WdDefaultTableBehavior.wdWord9TableBehavior, Word.WdAutoFitBehavior.wdAutoFitFixed)
        End With
    End Sub

#End Region

#Region "编号"

    Private Sub Button35_Click(sender As Object, e As RibbonControlEventArgs) Handles Button35.Click
        LianXuBiaoHaoYu()
    End Sub

    ''' <summary>
    ''' Inserts an empty field and writes a SEQ code for a sequence named "list" with the \n switch,
    ''' which shows the sequence's next number. It then selects 13 characters from the selection
    ''' start, updates the fields there, and copies the selection so it can be pasted as further
    ''' numbers in the same sequence.
    ''' </summary>
    Private Sub LianXuBiaoHaoYu()
        Dim a As Word.Application
        Dim Sel As Word.Selection
        Dim Rng1 As Word.Range
        Dim s As Long
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        Sel = a.Selection
        Sel.Fields.Add(Sel.Range, Word.WdFieldType.wdFieldEmpty, , False)
        Sel.Range.Text = "seq list \n"
        s = Sel.Range.Start
        Rng1 = a.ActiveDocument.Range(s, s + 13)
        Rng1.Select()
        Sel.Fields.Update()
        Sel.Copy()
    End Sub

    ''' <summary>
    ''' Strips leading and trailing spaces from each selected paragraph, working from the last
    ''' paragraph to the first; VB's Trim removes spaces only, not tabs.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As RibbonControlEventArgs) Handles Button36.Click
        Dim a As Word.Application
        Dim Sel As Word.Selection
        Dim Par As Word.Paragraph
        On Error Resume Next
        Dim i, j As Long
        a = Globals.ThisAddIn.Application
        Sel = a.Selection
        j = Sel.Paragraphs.Count
        For i = j To 1 Step -1
            Par = Sel.Paragraphs.Item(i)
            ' The paragraph mark is left out of the trimmed range, so trailing spaces go too.
            With Par.Range
                .SetRange(.Start, .End - 1)
                .Text = Trim(.Text)
            End With
        Next i
    End Sub

#End Region

#Region "附件"

    ''' <summary>
    ''' Places a fixed citation template, with placeholder year and number, on its own new paragraph
    ''' at the selection.
    ''' </summary>
    Private Sub Button43_Click(sender As Object, e As RibbonControlEventArgs) Handles Button43.Click
        Dim a As Word.Application
        Dim Sel As Word.Selection
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        Sel = a.Selection
        Sel.InsertParagraphBefore()
        Sel.Collapse(0)
        Sel.TypeText("《通知》（*〔20xx〕x号）")
        Sel.InsertParagraphAfter()
    End Sub

    ''' <summary>
    ''' Inside a table, numbers the first column from row 2 down, leaving row 1 as a header: a 5-row
    ''' table gets 1 to 4 in rows 2 to 5. Outside a table nothing happens.
    ''' </summary>
    Private Sub Button44_Click(sender As Object, e As RibbonControlEventArgs) Handles Button44.Click
        Dim a As Word.Application
        Dim i, j As Long
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        With a
            If .Selection.Information(Word.WdInformation.wdWithInTable) Then
                .Selection.Expand(Word.WdUnits.wdTable)
                j = .Selection.Rows.Count
                For i = 2 To j
                    .Selection.Tables(1).Cell(i, 1).Range.Text = i - 1
                Next i
            End If
        End With
    End Sub

#End Region

#Region "页眉页脚"

    ''' <summary>
    ''' Sets every footer of every section, including first-page and even-page footers, to the same
    ''' fixed text and clears its first-line indent.
    ''' </summary>
    Private Sub Button39_Click(sender As Object, e As RibbonControlEventArgs) Handles Button39.Click
        Dim a As Word.Application
        Dim Doc As Word.Document
        Dim Sec As Word.Section
        Dim Footer As Word.HeaderFooter
        a = Globals.ThisAddIn.Application
        With a
            Doc = .ActiveDocument
            On Error Resume Next
            For Each Sec In Doc.Sections
                For Each Footer In Sec.Footers
                    With Footer.Range
                        .Text = "地址：示例市示例路1号示例大厦三层                                       电话：000-0000000"
                        .ParagraphFormat.CharacterUnitFirstLineIndent = 0
                        .ParagraphFormat.FirstLineIndent = 0
                    End With
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Clears the contents of every footer in every section.
    ''' </summary>
    Private Sub Button40_Click(sender As Object, e As RibbonControlEventArgs) Handles Button40.Click
        Dim a As Word.Application
        Dim Doc As Word.Document
        Dim Sec As Word.Section
        Dim Footer As Word.HeaderFooter
        a = Globals.ThisAddIn.Application
        With a
            Doc = .ActiveDocument
            On Error Resume Next
            For Each Sec In Doc.Sections
                For Each Footer In Sec.Footers
                    With Footer.Range
                        .Delete()
                    End With
                Next
            Next
        End With
    End Sub

#End Region

#Region "粘贴"

    ''' <summary>
    ''' Pastes the clipboard at the selection as unformatted text; the second positional argument
    ''' passed is PasteSpecial's Link flag.
    ''' </summary>
    Private Sub Button45_Click(sender As Object, e As RibbonControlEventArgs) Handles Button45.Click
        Dim A As Word.Application
        Dim Sel As Word.Selection
        On Error Resume Next
        A = Globals.ThisAddIn.Application
        Sel = A.Selection
        Sel.PasteSpecial(, True, , , Word.WdPasteDataType.wdPasteText)
    End Sub

#End Region

#Region "域"
    ''' <summary>
    ''' Scans each field code for two switch strings, ignoring case. Left(s, i) keeps everything up
    ''' to and including the backslash of "\a", so "X \a \f 5 \r  \* MERGEFORMAT" becomes "X \a \t
    ''' \* MERGEFORMAT", and the \h form keeps \h. Every field is updated afterwards, including
    ''' fields that did not match.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As RibbonControlEventArgs) Handles Button46.Click
        Dim a As Word.Application
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        With a
            If .ActiveDocument.Fields.Count = 0 Then
                MsgBox("当前文档没有任何域！", , "独孤九剑")
            Else
                Dim myField As Word.Field
                Dim s As String
                Dim i, j As Long
                For Each myField In .ActiveDocument.Fields
                    s = myField.Code.Text                    '获取域代码文本
                    i = InStr(1, s, "\a \f 5 \r  \* MERGEFORMAT", CompareMethod.Text)
                    j = InStr(1, s, "\a \f 5 \h  \* MERGEFORMAT", CompareMethod.Text)
                    If i <> 0 Then
                        s = Left(s, i) & "a \t \* MERGEFORMAT"
                        myField.Code.Text = s
                    End If
                    If j <> 0 Then
                        s = Left(s, j) & "a \t \h  \* MERGEFORMAT"
                        myField.Code.Text = s
                    End If
                    myField.Update()
                Next
                MsgBox("操作成功！", , "独孤九剑")
            End If
        End With
    End Sub

    Private Sub Button50_Click(sender As Object, e As RibbonControlEventArgs) Handles Button50.Click
        Dim a As Word.Application
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        With a
            If .ActiveDocument.Fields.Count = 0 Then
                MsgBox("当前文档没有任何域！", , "独孤九剑")
            Else
                ' Cancelling either box returns an empty string; an empty replacement deletes each
                ' occurrence of the search text.
                Dim s1 As String = InputBox("输入要替换的链接域文本", "替换链接域")
                Dim s2 As String = InputBox("输入替换后的链接域文本", "替换链接域")
                Dim myField As Word.Field
                For Each myField In .ActiveDocument.Fields
                    ' Replace leaves the code as it is when the text to replace is empty.
                    myField.Code.Text = Replace(myField.Code.Text, s1, s2)
                    myField.Update()
                Next
                MsgBox("操作成功！", , "独孤九剑")
            End If
        End With
    End Sub
#End Region

#Region "全部保存"
    ''' <summary>
    ''' Saves every open document except the active one. The check compares names, so any document
    ''' with the same name as the active one is skipped as well.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As RibbonControlEventArgs) Handles Button10.Click
        Dim a As Word.Application
        Dim b As Word.Document
        Dim c As Word.Documents
        Dim n As String
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        n = a.ActiveDocument.Name
        c = a.Documents
        For Each b In c
            If Not b.Name = n Then
                b.Save()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes every open document except the active one without saving (False), skipping them by
    ''' name as in Button10.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As RibbonControlEventArgs) Handles Button12.Click
        Dim a As Word.Application
        Dim b As Word.Document
        Dim c As Word.Documents
        Dim n As String
        On Error Resume Next
        a = Globals.ThisAddIn.Application
        n = a.ActiveDocument.Name
        c = a.Documents
        For Each b In c
            If Not b.Name = n Then
                b.Close(False)
            End If
        Next
    End Sub

#End Region

#End Region

End Class
