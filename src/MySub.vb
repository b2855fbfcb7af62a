' Inserts and renumbers paragraph markers in Word. Each BianHaoYu routine types punctuation at the
' selection and adds an empty field that receives an AUTONUM code on its own list, list1 to list5.
' It then selects a fixed span from the starting point, updates the field and copies the result to
' the clipboard. ShuaXinBiaoHao renumbers typed headings in the active document: XuHaoShuJuKu
' fills a 20-by-4 table of marker texts, a first pass records which paragraphs start with a
' marker, and a second pass rewrites each marker from per-level counters.
Imports Microsoft.Office.Interop
Module MySub
    Public Sub BianHaoYu5Yi()
        On Error Resume Next
        With Globals.ThisAddIn.Application
            With .Application
                ' Screen updating is off during the edits; with On Error Resume Next, a failing
                ' step does not skip the restore at the end.
                .ScreenUpdating = False
                With .Selection
                    Dim myStart As Long
                    myStart = .Range.Start
                    .TypeText(" ")
                    ' An empty field is added at the selection, and the TypeText call that follows
                    ' writes its code.
                    .Fields.Add(.Range, Word.WdFieldType.wdFieldEmpty, , False)
                    .TypeText("AUTONUM list5 \s 4 \* GB3")
                    With .Application.ActiveDocument
                        ' The span starts at the original insertion point and runs a fixed number
                        ' of characters, so the selection takes in the typed punctuation and the
                        ' new field; Update and Copy then act on it.
                        .Range(Start:=myStart, End:=myStart + 30).Select()
                    End With
                    .Fields.Update()   '更新域代码
                    .Copy()
                End With
                .ScreenUpdating = True
            End With
        End With
    End Sub
    Public Sub BianHaoYu4Yi()
        On Error Resume Next
        With Globals.ThisAddIn.Application
            With .Application
                .ScreenUpdating = False
                With .Selection
                    Dim myStart As Long
                    myStart = .Range.Start
                    .TypeText("（")
                    .TypeText("）")
                    ' Stepping back one character puts the field between the two brackets, so the
                    ' number appears as （1）.
                    .MoveLeft(Word.WdUnits.wdCharacter, 1)
                    .Fields.Add(.Range, Word.WdFieldType.wdFieldEmpty, , False)
                    .TypeText("AUTONUM list4 \s 3 \* Arabic")
                    With .Application.ActiveDocument
                        .Range(Start:=myStart, End:=myStart + 34).Select()
                    End With
                    .Fields.Update()   '更新域代码
                    .Copy()
                End With
                .ScreenUpdating = True
            End With
        End With
    End Sub
    Public Sub BianHaoYu3Yi()
        On Error Resume Next
        With Globals.ThisAddIn.Application
            With .Application
                .ScreenUpdating = False
                With .Selection
                    Dim myStart As Long
                    myStart = .Range.Start
                    ' Two spaces and 、 are typed, and the cursor steps back before 、, so the field
                    ' lands after the spaces.
                    .TypeText("  、")
                    .MoveLeft(Word.WdUnits.wdCharacter, 1)
                    .Fields.Add(.Range, Word.WdFieldType.wdFieldEmpty, , False)
                    .TypeText("AUTONUM list3 \s 2 \* Arabic")
                    With .Application.ActiveDocument
                        .Range(Start:=myStart, End:=myStart + 35).Select()
                    End With
                    .Fields.Update()   '更新域代码
                    .Copy()
                End With
                .ScreenUpdating = True
            End With
        End With
    End Sub
    Public Sub BianHaoYu2Yi() '第二段落编号_中文小写数字加八分号
        On Error Resume Next
        With Globals.ThisAddIn.Application
            With .Application
                .ScreenUpdating = False
                With .Selection
                    Dim myStart As Long
                    myStart = .Range.Start
                    .TypeText("（")
                    .TypeText("）")
                    .MoveLeft(Word.WdUnits.wdCharacter, 1)
                    .Fields.Add(.Range, Word.WdFieldType.wdFieldEmpty, , False)
                    .TypeText("AUTONUM list2 \s 1 \* CHINESENUM3")
                    With .Application.ActiveDocument
                        .Range(Start:=myStart, End:=myStart + 39).Select()
                    End With
                    .Fields.Update()   '更新域代码
                    .Copy()
                End With
                .ScreenUpdating = True
            End With
        End With
    End Sub
    Public Sub BianHaoYu1Yi() '第一段落编号_中文小写数字加顿号
        On Error Resume Next
        With Globals.ThisAddIn.Application
            With .Application
                .ScreenUpdating = False
                With .Selection
                    Dim myStart As Long
                    myStart = .Range.Start
                    .TypeText("、")
                    ' The field goes before 、. This routine uses the \n switch, where the other
                    ' four use \s with a level.
                    .MoveLeft(Word.WdUnits.wdCharacter, 1)
                    .Fields.Add(.Range, Word.WdFieldType.wdFieldEmpty, , False)
                    .TypeText("AUTONUM list1 \n \* CHINESENUM3")
                    With .Application.ActiveDocument
                        .Range(Start:=myStart, End:=myStart + 36).Select()
                    End With
                    .Fields.Update()   '更新域代码
                    .Copy()
                End With
                .ScreenUpdating = True
            End With
        End With
    End Sub
    ''' <summary>
    ''' brr must accept indexes 1 to 20 and 1 to 4; row 0 and column 0 stay unset. The columns hold
    ''' the 一、, （一）, 1、 and （1） styles, and row i holds number i, so brr(12, 2) is （十二）.
    ''' </summary>
    Public Sub XuHaoShuJuKu(brr) '数组模拟数据库序号 行码 列码 列码编号
        Dim arr() As String
        arr = New String() {"一", "二", "三", "四", "五", "六", "七", "八", "九", "十", "十一", "十二", "十三", "十四", "十五", "十六", "十七", "十八", "十九", "二十"}
        For i As Integer = 1 To 20
            brr(i, 1) = arr(i - 1) & "、"
        Next
        For i As Integer = 1 To 20
            brr(i, 2) = "（" & arr(i - 1) & "）"
        Next
        For i As Integer = 1 To 20
            brr(i, 3) = CStr(i) & "、"
        Next
        For i As Integer = 1 To 20
            brr(i, 4) = "（" & CStr(i) & "）"
        Next
    End Sub
    Sub ShuaXinBiaoHao()
        With Globals.ThisAddIn.Application
            On Error Resume Next
            Dim arr As Object(,), paraNo As Long
            ReDim arr(20, 4)
            XuHaoShuJuKu(arr)
            ' Each dictionary maps a paragraph's 1-based index to the number of leading characters
            ' that hold its marker; that index matches Paragraphs(paraNo) in the second pass.
            Dim C1 As New System.Collections.Generic.Dictionary(Of Long, Byte) '12注11 一级标题
            Dim C2 As New System.Collections.Generic.Dictionary(Of Long, Byte) '12注11 二级标题
            Dim C3 As New System.Collections.Generic.Dictionary(Of Long, Byte) '12注11 三级标题
            Dim C4 As New System.Collections.Generic.Dictionary(Of Long, Byte) '12注11 四级标题
            Dim w As Word.Document
            w = .ActiveDocument
            With w
                Dim objPara As Word.Paragraph
                Dim onePos As Long  '每个段落的起始位置
                paraNo = 0
                For Each objPara In .Paragraphs
                    ' paraNo is counted before any Continue For, so skipped paragraphs still take
                    ' an index and the two passes stay aligned.
                    paraNo = paraNo + 1
                    If objPara.Range.Fields.Count > 0 Then
                        Dim sFieldCode As String
                        Dim isToc As Boolean
                        sFieldCode = objPara.Range.Fields(1).Code.Text
                        ' Paragraphs whose first field code contains Toc, HYPERLINK or PAGEREF are
                        ' left out of numbering.
                        If sFieldCode Like "*Toc*" Then
                            Continue For
                        ElseIf sFieldCode Like "*HYPERLINK*" Then
                            Continue For
                        ElseIf sFieldCode Like "*PAGEREF*" Then
                            Continue For
                        ElseIf sFieldCode Like "*TOC*" And isToc = False Then
                            isToc = True
                            Continue For   '目录字段盒域
                        End If
                    End If
                    Dim myText As String = objPara.Range.Text
                    If Len(myText) = 0 Then Continue For
                    Dim myA As String, myB As String
                    myA = Left(myText, 1)
                    myB = Left(myText, 2)
                    ' A paragraph starting with H1 to H4 is recorded with length 2, so the second
                    ' pass replaces those two characters with a real marker of that level.
                    If myA = "H" Then '标题加入各级标题
                        If myB = "H1" Then C1.Add(paraNo, 2)
                        If myB = "H2" Then C2.Add(paraNo, 2)
                        If myB = "H3" Then C3.Add(paraNo, 2)
                        If myB = "H4" Then C4.Add(paraNo, 2)
                    Else
                        ' A paragraph matches a marker it starts with, whatever the marker's length
                        ' (一、 and 十一、 alike); the stored length is how many characters get
                        ' replaced.
                        For i As Integer = 1 To 20
                            ' For each i the columns are tested in the order 1, 3, 2, 4, and Exit
                            ' For stops at the first match, so a paragraph enters at most one
                            ' dictionary.
                            If Left(myText, Len(arr(i, 1))) = arr(i, 1) Then C1.Add(paraNo, Len(arr(i, 1))) : Exit For
                            If Left(myText, Len(arr(i, 3))) = arr(i, 3) Then C3.Add(paraNo, Len(arr(i, 3))) : Exit For
                            If Left(myText, Len(arr(i, 2))) = arr(i, 2) Then C2.Add(paraNo, Len(arr(i, 2))) : Exit For
                            If Left(myText, Len(arr(i, 4))) = arr(i, 4) Then C4.Add(paraNo, Len(arr(i, 4))) : Exit For
                        Next
                    End If
                Next
                Dim rgBiaoHao As Word.Range, c1No As Byte, c2No As Byte, c3No As Byte, c4No As Byte
                ' Paragraph starts are re-read each time because earlier replacements change text
                ' lengths. The paragraph count stays the same, since no marker contains a
                ' paragraph mark.
                For paraNo = 1 To .Paragraphs.Count
                    onePos = w.Paragraphs(paraNo).Range.Start
                    If C1.ContainsKey(paraNo) Then
                        ' A level-1 heading resets all lower counters. For example, headings 三、,
                        ' （五）, （九）, 四、 in that order become 一、, （一）, （二）, 二、.
                        c1No = c1No + 1
                        rgBiaoHao = w.Range(onePos, onePos + C1.Item(paraNo))
                        rgBiaoHao.Text = arr(c1No, 1)
                        c2No = 0
                        c3No = 0
                        c4No = 0
                    End If
                    If C2.ContainsKey(paraNo) Then
                        c2No = c2No + 1
                        rgBiaoHao = w.Range(onePos, onePos + C2.Item(paraNo))
                        rgBiaoHao.Text = arr(c2No, 2)
                        c3No = 0
                        c4No = 0
                    End If
                    If C3.ContainsKey(paraNo) Then
                        ' Level 3 resets only level 4, and level 4 resets nothing; the new text
                        ' comes from arr at the counter's row and the level's column.
                        c3No = c3No + 1
                        rgBiaoHao = w.Range(onePos, onePos + C3.Item(paraNo))
                        rgBiaoHao.Text = arr(c3No, 3)
                        c4No = 0
                    End If
                    If C4.ContainsKey(paraNo) Then
                        c4No = c4No + 1
                        rgBiaoHao = w.Range(onePos, onePos + C4.Item(paraNo))
                        rgBiaoHao.Text = arr(c4No, 4)
                    End If
                Next
            End With
        End With
    End Sub
End Module
