' Ribbon button handlers for Word that act on the active document's fields, on its paragraphs and
' on other open documents. Most handlers get the Word application from Globals.ThisAddIn and work
' on the active document or the current selection. Several handlers build a new document by typing
' a line, adding a paragraph after it and collapsing to the end, which leaves the cursor ready for
' the next line. The paragraph handlers read counts and positions from the selection, then insert
' or delete text at offsets measured from each paragraph's start or end. A few handlers pass
' control to routines in MySub and MyFunction, and three buttons only open a web address.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class Ribbon1
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    ''' <summary>
    ''' Closes every open document except the active one and saves each of them first; the match is
    ''' by file name only, so another open document with the same name as the active one also stays
    ''' open.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As RibbonControlEventArgs) Handles Button13.Click
        ' Any error while closing, for example a failed save, is skipped and the loop moves on to
        ' the next document.
        On Error Resume Next
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        Dim name_ As String = wdapp_.ActiveDocument.Name
        Dim wddocs_ As Word.Documents = wdapp_.Documents
        Dim wddoc_ As Word.Document
        For Each wddoc_ In wddocs_
            If wddoc_.Name <> name_ Then
                wddoc_.Close(True)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens a new document that lists the application's custom key bindings, then a fixed list of
    ''' the built-in field shortcuts, numbered as one continuous list.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RibbonControlEventArgs) Handles Button1.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        wdapp_.Documents.Add()
        Dim wdkeybinds_ As Word.KeyBindings = wdapp_.KeyBindings
        Dim j_ As Long = wdkeybinds_.Count
        Dim wdselection_ As Word.Selection = wdapp_.Selection
        Dim key_, com_ As String
        Dim ii_ As Long
        wdselection_.Font.Bold = True
        wdselection_.TypeText("独孤九剑 快捷键列表")
        wdselection_.InsertParagraphAfter()
        ' A collapse direction of 0 is the end, so the cursor moves past the paragraph mark that
        ' was just added and the next TypeText starts a new line.
        wdselection_.Collapse(0)
        For ii_ = 1 To j_
            key_ = wdkeybinds_.Item(ii_).KeyString
            ' The command is reversed, cut at its first dot and reversed back, which keeps only
            ' the text after the last dot; for example "Normal.Module.MyMacro" becomes "MyMacro".
            com_ = wdkeybinds_.Item(ii_).Command
            com_ = StrReverse(com_)
            ' With no dot, InStr returns 0 and Left gets a length of -1 and raises an error;
            ' Resume Next skips the assignment, and the next line restores the full command name.
            com_ = Left(com_, InStr(1, com_, ".") - 1)
            com_ = StrReverse(com_)
            wdselection_.Font.Bold = True
            wdselection_.TypeText(Format(ii_, "000") + ".【" + key_ + "】:  " + com_)
            wdselection_.InsertParagraphAfter()
            wdselection_.Collapse(0)
        Next
        ' When the loop ends, ii_ holds the binding count plus one, so with 12 bindings the first
        ' built-in shortcut below is numbered 013.
        wdselection_.TypeText("原生快捷键")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        wdselection_.TypeText(Format(ii_, "000") + ".【F9】:  更新域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)
        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+F9】:  新建空白域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Shift+F9】:  切换当前域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Alt+F9】:  切换所有域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+Shift+F9】:  断开链接域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+F11】:  锁定域不更新")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+Shift+F11】:  解除锁定域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)
        wdselection_ = Nothing

        Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
        ' Moves the cursor to the start of the new document and scrolls the pane to the top, so
        ' the list is shown from its first line.
        wddoc_.Range(0, 0).Select()
        wdapp_.ActiveWindow.ActivePane.VerticalPercentScrolled = 0
        wddoc_ = Nothing
    End Sub

    Private Sub Button47_Click(sender As Object, e As RibbonControlEventArgs) Handles Button47.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        ' Any failure while reading, converting or writing jumps to Done, so nothing further runs.
        On Error GoTo Done
        ' Reads the selected text and replaces it with the result of
        ' MyFunction.ChineseBiaoZhunDate on that text.
        Dim s_ As String = wdapp_.Selection.Text
        wdapp_.Selection.Text = MyFunction.ChineseBiaoZhunDate(s_)
Done:
    End Sub

    Private Sub Button48_Click(sender As Object, e As RibbonControlEventArgs) Handles Button48.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error GoTo Done
        ' Same flow as Button47, except the selected text goes through
        ' MyFunction.ChineseDaXieDate.
        Dim s_ As String = wdapp_.Selection.Text
        wdapp_.Selection.Text = MyFunction.ChineseDaXieDate(s_)
Done:
    End Sub

    Private Sub Button49_Click(sender As Object, e As RibbonControlEventArgs) Handles Button49.Click
        On Error Resume Next
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        ' The source document must be held before Documents.Add, because after that call
        ' ActiveDocument is the new document.
        Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
        ' With no fields, a message is shown and no new document is created.
        If wddoc_.Fields.Count = 0 Then
            MsgBox("当前文档没有任何域！", , "独孤九剑")
            Exit Sub
        End If
        Dim wdfields_ As Word.Fields = wddoc_.Fields
        Dim i_ As Long = wdfields_.Count
        wdapp_.Documents.Add()
        Dim wddoc2_ As Word.Document = wdapp_.ActiveDocument
        ' The new document is set to landscape, which gives more room for long field codes on each
        ' line.
        wddoc2_.PageSetup.Orientation = Word.WdOrientation.wdOrientLandscape
        Dim wdselection_ As Word.Selection = wdapp_.Selection

        ' The first two lines give the source document's name and its full path, so the listing
        ' can be traced back to its source.
        wdselection_.TypeText("【源文档名称】" + wddoc_.Name)
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)
        wdselection_.TypeText("【源文档路径】" + wddoc_.FullName)
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        For ii_ As Long = 1 To i_
            ' Each field code is numbered with four digits, so field 7 is labelled "0007"; the
            ' fields are read from the source document while the text is typed into the new one.
            wdselection_.TypeText("【" + Format(ii_, "0000") + "域代码】" + wdfields_.Item(ii_).Code.Text)
            wdselection_.InsertParagraphAfter()
            wdselection_.Collapse(0)
        Next
        wdselection_ = Nothing
    End Sub

    Private Sub Button51_Click(sender As Object, e As RibbonControlEventArgs) Handles Button51.Click
        On Error Resume Next
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        If wdapp_.ActiveDocument.Fields.Count = 0 Then
            MsgBox("当前文档没有任何域！", , "独孤九剑")
            Exit Sub
        End If

        ' Fields are unlinked only after two Yes answers; a No to either prompt leaves the
        ' document unchanged.
        If MsgBox("确定断开链接域么？", MsgBoxStyle.YesNo, "独孤九剑") = MsgBoxResult.Yes Then
            If MsgBox("你真的确定么？", MsgBoxStyle.YesNo, "独孤九剑") = MsgBoxResult.Yes Then
                Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
                Dim wdfields_ As Word.Fields = wddoc_.Fields
                Dim i_ As Long = wdfields_.Count
                ' From the last field back, as each unlinked field leaves the collection.
                For ii_ As Long = i_ To 1 Step -1
                    wdfields_.Item(ii_).Unlink()
                Next
                MsgBox("操作成功！", , "独孤九剑")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Buttons 52 to 56 keep no state of their own; each one calls a single MySub routine.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As RibbonControlEventArgs) Handles Button52.Click
        MySub.BianHaoYu1Yi()
    End Sub

    Private Sub Button53_Click(sender As Object, e As RibbonControlEventArgs) Handles Button53.Click
        MySub.BianHaoYu2Yi()
    End Sub

    Private Sub Button54_Click(sender As Object, e As RibbonControlEventArgs) Handles Button54.Click
        MySub.BianHaoYu3Yi()
    End Sub

    Private Sub Button55_Click(sender As Object, e As RibbonControlEventArgs) Handles Button55.Click
        MySub.BianHaoYu4Yi()
    End Sub

    Private Sub Button56_Click(sender As Object, e As RibbonControlEventArgs) Handles Button56.Click
        MySub.BianHaoYu5Yi()
    End Sub

    Private Sub Button57_Click(sender As Object, e As RibbonControlEventArgs) Handles Button57.Click
        On Error Resume Next
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        If wdapp_.ActiveDocument.Fields.Count = 0 Then
            MsgBox("当前文档没有任何域！", , "独孤九剑")
            Exit Sub
        End If

        If MsgBox("确定要删除所有域么？", MsgBoxStyle.YesNo, "独孤九剑") = MsgBoxResult.Yes Then
            ' Fields are deleted only after two Yes answers.
            If MsgBox("你真的确定么？", MsgBoxStyle.YesNo, "独孤九剑") = MsgBoxResult.Yes Then
                Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
                Dim wdfields_ As Word.Fields = wddoc_.Fields
                Dim i_ As Long = wdfields_.Count
                ' As in Button51, the loop runs from the last index down, so removing a field does
                ' not shift the index of the fields still to be visited.
                For ii_ As Long = i_ To 1 Step -1
                    wdfields_.Item(ii_).Delete()
                Next
                MsgBox("操作成功！", , "独孤九剑")
            End If
        End If
    End Sub

    Private Sub Button58_Click(sender As Object, e As RibbonControlEventArgs) Handles Button58.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        wdapp_.Documents.Add()
        ' Lists the same built-in field shortcuts as the end of Button1, but on its own and
        ' numbered from 001.
        Dim ii_ As Long = 1
        Dim wdselection_ As Word.Selection = wdapp_.Selection
        wdselection_.Font.Bold = True
        wdselection_.TypeText("域的快捷键")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        wdselection_.TypeText(Format(ii_, "000") + ".【F9】:  更新域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)
        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+F9】:  新建空白域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Shift+F9】:  切换当前域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Alt+F9】:  切换所有域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+Shift+F9】:  断开链接域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+F11】:  锁定域不更新")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)

        ii_ = ii_ + 1
        wdselection_.TypeText(Format(ii_, "000") + ".【Ctrl+Shift+F11】:  解除锁定域")
        wdselection_.InsertParagraphAfter()
        wdselection_.Collapse(0)
        wdselection_ = Nothing


        Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
        ' Puts the cursor back at the top of the new document and scrolls to the top.
        wddoc_.Range(0, 0).Select()
        wdapp_.ActiveWindow.ActivePane.VerticalPercentScrolled = 0
        wddoc_ = Nothing
    End Sub

    Private Sub Button59_Click(sender As Object, e As RibbonControlEventArgs) Handles Button59.Click
        ' Process.Start passes the address to the shell, so it opens in the system's default
        ' browser; buttons 60 and 61 work the same way.
        Process.Start("https://fpdk.shanxi.chinatax.gov.cn/")
    End Sub

    Private Sub Button60_Click(sender As Object, e As RibbonControlEventArgs) Handles Button60.Click
        Process.Start("https://inv-veri.chinatax.gov.cn/")
    End Sub

    Private Sub Button61_Click(sender As Object, e As RibbonControlEventArgs) Handles Button61.Click
        Process.Start("https://www.gsxt.gov.cn/corp-query-homepage.html")
    End Sub

    Private Sub Button68_Click(sender As Object, e As RibbonControlEventArgs) Handles Button68.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        ' Cancel or an empty entry returns an empty string, so the loop inserts nothing.
        Dim str_ As String = InputBox("输入批量插入到段前的文本", "批量插入文本到段前")
        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                ' Each paragraph's start is read again on every pass, so the text already inserted
                ' in earlier paragraphs is counted in the later offsets.
                iStart = .Selection.Paragraphs.Item(i_).Range.Start
                wddoc_.Range(iStart, iStart).Text = str_
            Next
        End With

    End Sub

    Private Sub Button71_Click(sender As Object, e As RibbonControlEventArgs) Handles Button71.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        ' A value that cannot be converted to Long raises an error, which is skipped, so the count
        ' stays 0 and no text is deleted.
        Dim ln_shanchuzishu As Long = InputBox("输入批量删除段前文本的字符个数", "批量删除段前文本", 1)
        Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
        ' rr_ is a separate Range copied from the selection; Word moves its bounds as text inside
        ' it is deleted, so its paragraph starts stay current.
        Dim rr_ As Word.Range = wdapp_.Selection.Range
        Dim i_, j_, ln_kaishi, ln_jieshu, ln_duanshu As Long
        ln_kaishi = wdapp_.Selection.Range.Start
        ln_jieshu = wdapp_.Selection.Range.End
        ln_duanshu = wdapp_.Selection.Paragraphs.Count
        With rr_
            For i_ = 1 To ln_duanshu
                j_ = .Paragraphs.Item(i_).Range.Start
                ' Deletes the first N characters of each selected paragraph by setting that span
                ' to an empty string.
                wddoc_.Range(j_, j_ + ln_shanchuzishu).Text = ""
            Next
            ' Each paragraph lost N characters, so the end moves back by paragraphs times N; for
            ' example, a selection from 0 to 30 over 3 paragraphs with N = 2 becomes 0 to 24 and
            ' is selected again.
            .SetRange(ln_kaishi, ln_jieshu - ln_duanshu * ln_shanchuzishu)
            .Select()
        End With
    End Sub

    Private Sub Button72_Click(sender As Object, e As RibbonControlEventArgs) Handles Button72.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        ' The start position is 1-based and counted from the paragraph's start.
        Dim ln_qishiweizhi As Long = InputBox("输入批量删除起始位置", "批量删除段中文本", 1)
        Dim ln_shanchuzishu As Long = InputBox("输入批量删除的字符个数", "批量删除段中文本", 1)
        Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
        Dim rr_ As Word.Range = wdapp_.Selection.Range
        Dim i_, j_, ln_kaishi, ln_jieshu, ln_duanshu As Long
        ln_kaishi = wdapp_.Selection.Range.Start
        ln_jieshu = wdapp_.Selection.Range.End
        ln_duanshu = wdapp_.Selection.Paragraphs.Count
        With rr_
            For i_ = 1 To ln_duanshu
                j_ = .Paragraphs.Item(i_).Range.Start
                ' With a paragraph starting at 100, a start position of 3 and a count of 2, this
                ' clears 102 to 104, which are the third and fourth characters.
                wddoc_.Range(j_ + ln_qishiweizhi - 1, j_ + ln_qishiweizhi - 1 + ln_shanchuzishu).Text = ""
            Next
            ' The selection end is adjusted in the same way as in Button71.
            .SetRange(ln_kaishi, ln_jieshu - ln_duanshu * ln_shanchuzishu)
            .Select()
        End With
    End Sub

    Private Sub Button73_Click(sender As Object, e As RibbonControlEventArgs) Handles Button73.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        Dim ln_shanchuzishu As Long = InputBox("输入批量删除段后文本的字符个数", "批量删除段文本", 1)
        Dim wddoc_ As Word.Document = wdapp_.ActiveDocument
        Dim rr_ As Word.Range = wdapp_.Selection.Range
        Dim i_, j_, ln_kaishi, ln_jieshu, ln_duanshu As Long
        ln_kaishi = wdapp_.Selection.Range.Start
        ln_jieshu = wdapp_.Selection.Range.End
        ln_duanshu = wdapp_.Selection.Paragraphs.Count
        With rr_
            ' The loop runs from the last paragraph to the first, so each deletion happens after
            ' the paragraphs still to be processed.
            For i_ = ln_duanshu To 1 Step -1
                ' End minus 1 is the position of the paragraph mark, so the mark is kept and only
                ' the text before it is removed.
                j_ = .Paragraphs.Item(i_).Range.End - 1
                ' For a paragraph that ends at 50 with N = 3, the mark is at 49 and the range 46
                ' to 49 is cleared, which removes the last three characters of its text.
                wddoc_.Range(j_ - ln_shanchuzishu, j_).Text = ""
            Next
            .SetRange(ln_kaishi, ln_jieshu - ln_duanshu * ln_shanchuzishu)
            .Select()
        End With
    End Sub

    Private Sub Button69_Click(sender As Object, e As RibbonControlEventArgs) Handles Button69.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        ' A position of 1 inserts at the paragraph start; for a paragraph starting at 100, a
        ' position of 4 inserts at 103, after the third character.
        Dim ln_qishiweizhi As Long = InputBox("输入批量插入到段中的起始位置", "批量插入文本到段中")
        Dim str_ As String = InputBox("输入批量插入到段中的文本", "批量插入文本到段中")

        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                iStart = .Selection.Paragraphs.Item(i_).Range.Start
                wddoc_.Range(iStart + ln_qishiweizhi - 1, iStart + ln_qishiweizhi - 1).Text = str_
            Next
        End With
    End Sub


    Private Sub Button70_Click(sender As Object, e As RibbonControlEventArgs) Handles Button70.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        ' Inserts the entered text at the end of each selected paragraph, just before its
        ' paragraph mark.
        Dim str_ As String = InputBox("输入批量插入到段后的文本", "批量插入文本到段后")
        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                ' End minus 1 is the position of the paragraph mark, so the text is placed before
                ' the mark and stays in the same paragraph.
                iStart = .Selection.Paragraphs.Item(i_).Range.End - 1
                wddoc_.Range(iStart, iStart).Text = str_
            Next
        End With

    End Sub

    Private Sub Button67_Click(sender As Object, e As RibbonControlEventArgs) Handles Button67.Click
        MySub.ShuaXinBiaoHao()
    End Sub

    Private Sub Button74_Click(sender As Object, e As RibbonControlEventArgs) Handles Button74.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        Dim arr As Object(,)
        ' The array is declared with bounds 0 to 20 and 0 to 4; the loop below reads rows 1 to 20
        ' and columns 1 to 4, which MySub.XuHaoShuJuKu fills in.
        ReDim arr(20, 4)
        MySub.XuHaoShuJuKu(arr)
        Dim wdpara_ As Word.Paragraph
        For Each wdpara_ In wdapp_.ActiveDocument.Paragraphs
            ' Paragraph starts are compared with the marker table as ShuaXinBiaoHao does; a
            ' paragraph without a marker keeps its outline level.
            Dim text_ As String = wdpara_.Range.Text
            For i As Integer = 1 To 20
                ' Within one row, column 1 is tested first, then column 3 before column 2, so a
                ' paragraph that matches both column 2 and column 3 gets level 3.
                If Left(text_, Len(arr(i, 1))) = arr(i, 1) Then wdpara_.OutlineLevel = Word.WdOutlineLevel.wdOutlineLevel1 : Exit For
                If Left(text_, Len(arr(i, 3))) = arr(i, 3) Then wdpara_.OutlineLevel = Word.WdOutlineLevel.wdOutlineLevel3 : Exit For
                If Left(text_, Len(arr(i, 2))) = arr(i, 2) Then wdpara_.OutlineLevel = Word.WdOutlineLevel.wdOutlineLevel2 : Exit For
                ' Exit For stops at the first match, and all four columns of a row are tested
                ' before the next row, so a column 4 match in row 1 wins over a column 1 match in
                ' row 2.
                If Left(text_, Len(arr(i, 4))) = arr(i, 4) Then wdpara_.OutlineLevel = Word.WdOutlineLevel.wdOutlineLevel4 : Exit For
            Next
        Next
    End Sub

    ''' <summary>
    ''' Buttons 62 to 65 put the prefixes H1 to H4 in front of each selected paragraph, reading each
    ''' start position afresh as Button68 does, then call MySub.ShuaXinBiaoHao.
    ''' </summary>
    Private Sub Button62_Click(sender As Object, e As RibbonControlEventArgs) Handles Button62.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                iStart = .Selection.Paragraphs.Item(i_).Range.Start
                wddoc_.Range(iStart, iStart).Text = "H1"
            Next
        End With
        ' ShuaXinBiaoHao runs only after every selected paragraph has its prefix.
        MySub.ShuaXinBiaoHao()

    End Sub

    Private Sub Button63_Click(sender As Object, e As RibbonControlEventArgs) Handles Button63.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                iStart = .Selection.Paragraphs.Item(i_).Range.Start
                wddoc_.Range(iStart, iStart).Text = "H2"
            Next
        End With
        MySub.ShuaXinBiaoHao()

    End Sub

    Private Sub Button64_Click(sender As Object, e As RibbonControlEventArgs) Handles Button64.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                iStart = .Selection.Paragraphs.Item(i_).Range.Start
                wddoc_.Range(iStart, iStart).Text = "H3"
            Next
        End With
        MySub.ShuaXinBiaoHao()

    End Sub

    Private Sub Button65_Click(sender As Object, e As RibbonControlEventArgs) Handles Button65.Click
        Dim wdapp_ As Word.Application = Globals.ThisAddIn.Application
        On Error Resume Next
        With wdapp_
            Dim wddoc_ As Word.Document = .ActiveDocument
            Dim i_, iStart As Long
            Dim n_ As Long = .Selection.Paragraphs.Count
            For i_ = 1 To n_
                iStart = .Selection.Paragraphs.Item(i_).Range.Start
                wddoc_.Range(iStart, iStart).Text = "H4"
            Next
        End With
        MySub.ShuaXinBiaoHao()

    End Sub

    Private Sub Button66_Click(sender As Object, e As RibbonControlEventArgs) Handles Button66.Click

    End Sub

End Class
