' Ribbon button handlers act on the active Word document through the interop Application taken
' from Globals.ThisAddIn. Two handlers restyle tables with top and bottom borders, a thin rule
' under row 1, a bold repeating header row and centered cells. One works on the table holding the
' cursor, the other on every table. Both read the shared SanXianBiaoMoShi flag to pick the outer
' line style and then flip it, so the order of clicks decides the look. Other handlers run
' whole-document find-and-replace passes, insert a sample table, jump to the start or end, format
' a selected number, save or close and quit, or open fixed web pages.
Imports Microsoft.Office.Interop.Word


Partial Public Class Ribbon1
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    Friend WithEvents Button74 As Microsoft.Office.Tools.Ribbon.RibbonButton

    Private Sub Ribbon1_Load(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonUIEventArgs)

    End Sub
    ''' <summary>
    ''' Shared by Button2 and Button5. True selects double 0.5 pt outer top and bottom lines, False
    ''' selects single 1.5 pt. Each of those handlers toggles it after formatting, so the style
    ''' alternates per click across both buttons. As an uninitialised Boolean field it starts False,
    ''' so the first click gives single 1.5 pt lines.
    ''' </summary>
    Public SanXianBiaoMoShi As Boolean

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button2.Click
        ' With Resume Next, a failing Word call is skipped and the rest still runs, including the
        ' flag toggle at the end, even when the cursor is not in a table.
        On Error Resume Next
        Dim wordApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
        With wordApp
            ' Nothing is formatted unless the selection lies in a table. Expanding to wdTable
            ' grows the selection to the whole table, so the Selection-based settings below reach
            ' every row and cell.
            If .Selection.Information(WdInformation.wdWithInTable) Then
                .Selection.Expand(WdUnits.wdTable)

                With .Selection
                    '框线属性清零
                    .Borders.InsideLineStyle = WdLineStyle.wdLineStyleNone
                    .Borders.OutsideLineStyle = WdLineStyle.wdLineStyleNone

                    '首行  上边框
                    With .Borders(WdBorderType.wdBorderTop)
                        '线条样式
                        If SanXianBiaoMoShi = True Then
                            .LineStyle = WdLineStyle.wdLineStyleDouble
                            .LineWidth = WdLineWidth.wdLineWidth050pt
                        Else
                            .LineStyle = WdLineStyle.wdLineStyleSingle
                            .LineWidth = WdLineWidth.wdLineWidth150pt
                        End If
                        .Color = WdColor.wdColorBlack   '段落颜色
                    End With
                    '底线
                    With .Borders(WdBorderType.wdBorderBottom)
                        '线条样式
                        If SanXianBiaoMoShi = True Then
                            .LineStyle = WdLineStyle.wdLineStyleDouble
                            .LineWidth = WdLineWidth.wdLineWidth050pt
                        Else
                            .LineStyle = WdLineStyle.wdLineStyleSingle
                            .LineWidth = WdLineWidth.wdLineWidth150pt
                        End If
                        .Color = WdColor.wdColorBlack  '段落颜色
                    End With

                    '设置第一行标题行的底边框
                    With .Rows(1).Borders(WdBorderType.wdBorderBottom)
                        .LineStyle = WdLineStyle.wdLineStyleSingle
                        .LineWidth = WdLineWidth.wdLineWidth050pt
                        .Color = WdColor.wdColorBlack
                    End With

                    '标题行重复
                    .Rows(1).HeadingFormat = True
                    .Rows(1).Range.Font.Bold = True

                    .Select()

                    '单元格->垂直居中,段落居中
                    With wordApp.Selection
                        ' These settings apply to every selected cell. First-line indent is
                        ' cleared both in character units and in points, so neither kind of indent
                        ' survives. Paragraphs are centered before row 1 is centered again below.
                        .Cells.VerticalAlignment = WdCellVerticalAlignment.wdCellAlignVerticalCenter
                        .ParagraphFormat.CharacterUnitFirstLineIndent = 0
                        .ParagraphFormat.FirstLineIndent = 0
                        .ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphCenter
                    End With

                    '标题行文字水平居中
                    .Rows(1).Range.ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphCenter
                End With
            End If
        End With
        ' The toggle comes after formatting, so a click uses the style chosen by the previous
        ' click. For example, starting from False, the first click draws single 1.5 pt lines and
        ' sets True, and the next click draws double 0.5 pt lines.
        If SanXianBiaoMoShi = True Then
            SanXianBiaoMoShi = False
        Else
            SanXianBiaoMoShi = True
        End If
    End Sub

    ''' <summary>
    ''' Runs three replace-all passes over the whole document body, each turning one fixed phrase
    ''' into another. The third replacement text begins with spaces, and those spaces are inserted
    ''' as part of the new text.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button6.Click
        With Globals.ThisAddIn.Application
            ' One Find object serves all three passes. Clearing formatting on Find and on
            ' Replacement before each pass stops conditions from an earlier pass carrying into the
            ' next.
            With .ActiveDocument.Content.Find
                .ClearFormatting()
                .Text = "甲方事务所"
                With .Replacement
                    .ClearFormatting()
                    .Text = "乙方事务所"
                End With
                ' FindText passes the Text just set back in. wdReplaceAll over Content with
                ' wdFindContinue replaces every match in the body.
                .Execute(FindText:=.Text, Forward:=True, Wrap:=WdFindWrap.wdFindContinue, Format:=True, Replace:=WdReplace.wdReplaceAll)
                .ClearFormatting()
                .Text = "甲审字"
                With .Replacement
                    .ClearFormatting()
                    .Text = "乙审字"
                End With
                .Execute(FindText:=.Text, Forward:=True, Wrap:=WdFindWrap.wdFindContinue, Format:=True, Replace:=WdReplace.wdReplaceAll)
                .ClearFormatting()
                .Text = "Q/ABCD"
                With .Replacement
                    .ClearFormatting()
                    .Text = "   EFGH"
                End With
                .Execute(FindText:=.Text, Forward:=True, Wrap:=WdFindWrap.wdFindContinue, Format:=True, Replace:=WdReplace.wdReplaceAll)

            End With
        End With
    End Sub

    ''' <summary>
    ''' Inserts a 5x5 table at the cursor and fills each cell with row times column times 10000. For
    ''' example, cell (2,3) holds 60000 and cell (5,5) holds 250000. The handler then returns to the
    ''' top of the document.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button7.Click
        Dim wordApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
        Dim i As Long
        Dim j As Long
        Dim x As Long
        Dim y As Long

        ' x is the row count and y the column count. Both the table size and the fill loops read
        ' them, so changing one value keeps the two in step.
        x = 5
        y = 5

        Dim doc As Microsoft.Office.Interop.Word.Document = wordApp.ActiveDocument
        ' A paragraph break is typed first, so the table is added at the selection's range after
        ' that break.
        wordApp.Selection.TypeParagraph()
        With doc
            Dim tbl As Table = .Tables.Add(wordApp.Selection.Range, x, y, WdDefaultTableBehavior.wdWord9TableBehavior, WdAutoFitBehavior.wdAutoFitFixed)
            For i = 1 To x
                For j = 1 To y
                    ' The Long product is converted implicitly to text when assigned, without
                    ' thousands separators.
                    tbl.Cell(i, j).Range.Text = i * j * 10000
                Next
            Next
            ' Collapses the selection to position 0 and scrolls the pane to the top, the same as
            ' Button14.
            .Range(0, 0).Select()
            wordApp.ActiveWindow.ActivePane.VerticalPercentScrolled = 0
        End With
    End Sub

    ''' <summary>
    ''' Applies the same three-line layout as Button2, but to every table in the active document,
    ''' without needing the cursor inside a table.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button5.Click
        Dim wordApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        Dim tmpTable As Microsoft.Office.Interop.Word.Table

        For Each tmpTable In wordApp.ActiveDocument.Tables
            With tmpTable
                '先还原边框属性
                .Borders(WdBorderType.wdBorderTop).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderLeft).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderBottom).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderRight).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderHorizontal).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderVertical).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderDiagonalDown).LineStyle = WdLineStyle.wdLineStyleNone
                .Borders(WdBorderType.wdBorderDiagonalUp).LineStyle = WdLineStyle.wdLineStyleNone

                '设置表格的顶边框
                With .Borders(WdBorderType.wdBorderTop)
                    '线条样式
                    If SanXianBiaoMoShi = True Then
                        .LineStyle = WdLineStyle.wdLineStyleDouble
                        .LineWidth = WdLineWidth.wdLineWidth050pt
                    Else
                        .LineStyle = WdLineStyle.wdLineStyleSingle
                        .LineWidth = WdLineWidth.wdLineWidth150pt
                    End If
                    .Color = WdColor.wdColorBlack   '段落颜色
                End With

                '底线
                With .Borders(WdBorderType.wdBorderBottom)
                    '线条样式
                    If SanXianBiaoMoShi = True Then
                        .LineStyle = WdLineStyle.wdLineStyleDouble
                        .LineWidth = WdLineWidth.wdLineWidth050pt
                    Else
                        .LineStyle = WdLineStyle.wdLineStyleSingle
                        .LineWidth = WdLineWidth.wdLineWidth150pt
                    End If
                    .Color = WdColor.wdColorBlack  '段落颜色
                End With

                '设置第一行标题行的底边框
                With .Rows(1).Borders(WdBorderType.wdBorderBottom)
                    .LineStyle = WdLineStyle.wdLineStyleSingle
                    .LineWidth = WdLineWidth.wdLineWidth050pt
                    .Color = WdColor.wdColorBlack
                End With

                '标题行重复
                .Rows(1).HeadingFormat = True
                .Rows(1).Range.Font.Bold = True

                ' Selecting each table moves the user's selection, so after the loop the last
                ' table processed stays selected. The cell and paragraph settings below then act
                ' on that selection.
                .Select()
                '单元格->垂直居中,段落居中
                With wordApp.Selection
                    .Cells.VerticalAlignment = WdCellVerticalAlignment.wdCellAlignVerticalCenter
                    .ParagraphFormat.CharacterUnitFirstLineIndent = 0
                    .ParagraphFormat.FirstLineIndent = 0
                    .ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphCenter
                End With

                '标题行文字水平居中
                .Rows(1).Range.ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphCenter

            End With
        Next
        ' The flag flips once per click, after the loop, so every table in one run gets the same
        ' outer style.
        If SanXianBiaoMoShi = True Then
            SanXianBiaoMoShi = False
        Else
            SanXianBiaoMoShi = True
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button14.Click
        On Error Resume Next
        Dim wordApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
        With wordApp.ActiveDocument
            ' Position 0 is the very start of the document. Scrolling to 0 percent brings the top
            ' into view even if selecting alone would not move the view.
            .Range(0, 0).Select()
            wordApp.ActiveWindow.ActivePane.VerticalPercentScrolled = 0
        End With
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button15.Click
        On Error Resume Next
        Dim wordApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
        Dim l As Long
        With wordApp.ActiveDocument
            ' 选定总页数后一页的首字符
            l = .Content.End - 1
            .Range(l, l).Select()
        End With
        wordApp.ActiveWindow.ActivePane.VerticalPercentScrolled = 100
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button17.Click
        On Error Resume Next
        ' Each call passes the same text as search and replacement. The effect is only to bold
        ' those bracketed headings wherever they are not already bold.
        ChaZhaoTiHuanBold("【事项表述】", "【事项表述】")
        ChaZhaoTiHuanBold("【相关政策】", "【相关政策】")
        ChaZhaoTiHuanBold("【管理建议】", "【管理建议】")
    End Sub
    ''' <summary>
    ''' Finds Str1 only where it is not bold, because Find.Font.Bold is 0 and Format is True. Each
    ''' match is replaced with Str2 in bold, and matches that are already bold are left as they are.
    ''' </summary>
    Private Sub ChaZhaoTiHuanBold(ByVal Str1 As String, ByVal Str2 As String)
        On Error Resume Next
        With Globals.ThisAddIn.Application
            With .ActiveDocument.Content.Find
                .ClearFormatting()
                .Text = Str1
                .Font.Bold = 0
                With .Replacement
                    .ClearFormatting()
                    .Text = Str2
                    .Font.Bold = True
                End With
                .Execute(FindText:=.Text, Forward:=True, Wrap:=WdFindWrap.wdFindContinue, Format:=True, Replace:=WdReplace.wdReplaceAll)
            End With
        End With
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button18.Click
        On Error Resume Next
        With Globals.ThisAddIn.Application
            ' Formats the whole table holding the cursor without touching borders. Cells are
            ' centered vertically, indents are cleared and text is left-aligned. Row 1 is then
            ' re-centered, and this order lets the header alignment override the left alignment.
            If .Selection.Information(WdInformation.wdWithInTable) = True Then
                .Selection.Expand(WdUnits.wdTable)

                '单元格->垂直居中,段落居中
                With .Selection
                    .Cells.VerticalAlignment = WdCellVerticalAlignment.wdCellAlignVerticalCenter
                    .ParagraphFormat.CharacterUnitFirstLineIndent = 0
                    .ParagraphFormat.FirstLineIndent = 0
                    .ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphLeft
                    .Rows(1).Range.ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphCenter
                End With
            End If
        End With
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button8.Click
        On Error Resume Next
        With Globals.ThisAddIn.Application
            ' Documents.Save acts on the whole Documents collection rather than only the active
            ' document. Any error is ignored.
            .Documents.Save()
        End With
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button9.Click
        On Error Resume Next
        With Globals.ThisAddIn.Application
            ' Closes every open document and discards unsaved changes, then quits Word. Button11
            ' does the same but saves changes first.
            .Documents.Close(SaveChanges:=False)
            .Quit()
        End With
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button11.Click
        On Error Resume Next
        With Globals.ThisAddIn.Application
            .Documents.Close(SaveChanges:=True)
            .Quit()
        End With
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button19.Click
        On Error Resume Next
        With Globals.ThisAddIn.Application
            Dim y
            With .Selection.Range
                ' y is an untyped variable. CDbl reads the selected text as a number, and Format
                ' writes it back with thousands separators and two decimals. For example,
                ' 1234567.891 becomes 1,234,567.89.
                y = CDbl(.Text)
                If IsNumeric(y) = True Then .Text = Format(y, "#,##0.00")
            End With
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button3.Click
        ' This handler and the ones after it each hand a fixed web address to the shell, which
        ' opens it in the default browser. None of them traps errors.
        System.Diagnostics.Process.Start("http://blog.example/?cat=3")
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button22.Click
        System.Diagnostics.Process.Start("http://www.chinatax.gov.cn/chinatax/n810341/n810825/index.html?title=")
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button23.Click
        System.Diagnostics.Process.Start("http://shanxi.chinatax.gov.cn/zcwj")
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button25.Click
        System.Diagnostics.Process.Start("https://etax.shanxi.chinatax.gov.cn/login")

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button24.Click
        System.Diagnostics.Process.Start("http://www.chinatax.gov.cn/chinatax/index.html")

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button4.Click
        System.Diagnostics.Process.Start("https://www.shui5.cn/")
    End Sub

End Class
