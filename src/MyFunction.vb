' Strips or keeps classes of characters in text and writes numbers and dates in Chinese. Each Q
' regex function deletes one class (ASCII digits, ASCII letters in either case, ideographs U+4E00
' to U+9FA5, or everything outside those three), and its L partner deletes the complement. The
' date functions turn dots into slashes before CDate and then spell out the year, month and day;
' no state is shared between functions.
Imports System.Text.RegularExpressions
Module MyFunction 'My函数
    Public Function QSZ(ByVal 字符串 As String) As String '去掉文本中的数字
        ' A failing Replace, such as one given a Nothing argument, makes the function return
        ' Nothing instead of raising.
        On Error Resume Next
        QSZ = New Regex("[0-9]+", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)  '返回新的字符串
    End Function
    Public Function LSZ(ByVal 字符串 As String) As String '返回文本的数字
        On Error Resume Next
        LSZ = New Regex("[^0-9]+", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)  '返回新的字符串
    End Function
    Public Function QZM(ByVal 字符串 As String) As String '去掉文本中的字母
        On Error Resume Next
        QZM = New Regex("[A-Z]+", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)  '返回新的字符串
    End Function
    Public Function LZM(ByVal 字符串 As String) As String '返回文本中的字母
        On Error Resume Next
        LZM = New Regex("[^A-Z]+", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)  '返回新的字符串
    End Function
    Public Function QZW(ByVal 字符串 As String) As String '去掉文本中的汉字
        On Error Resume Next
        QZW = New Regex("[\u4E00-\u9FA5]", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)   '返回新的字符串
    End Function
    Public Function LZW(ByVal 字符串 As String) As String '返回文本中的汉字
        On Error Resume Next
        LZW = New Regex("[^\u4E00-\u9FA5]", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)   '返回新的字符串
    End Function
    Public Function QFH(ByVal 字符串 As String) As String '<删掉符号>为英文状态下的符号
        On Error Resume Next
        ' Full-width punctuation and spaces fall outside the kept classes, so they are removed
        ' too.
        QFH = New Regex("[^0-9A-Z\u4E00-\u9FA5]", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)   '返回新的字符串
    End Function
    Public Function LFH(ByVal 字符串 As String) As String '<留下符号>为英文状态下的符号
        On Error Resume Next
        LFH = New Regex("[0-9A-Z\u4E00-\u9FA5]", RegexOptions.IgnoreCase).Replace(字符串, String.Empty)   '返回新的字符串
    End Function
    Public Function ChineseBiaoZhunDate(sDate As String) '标准格式：2017年10月8日
        Dim vDate As Date
        sDate = Replace(sDate, ".", "/")
        vDate = CDate(sDate)
        ChineseBiaoZhunDate = vDate.Year & "年" & vDate.Month & "月" & vDate.Day & "日"
    End Function
    Public Function ChineseDaXieDate(sDate As String) '(大写日期) '附加：标准格式：二〇一七年十月八日
        Dim vDate As Date
        sDate = Replace(sDate, ".", "/")
        vDate = CDate(sDate)
        Dim arr As Array
        arr = New String() {"〇", "一", "二", "三", "四", "五", "六", "七", "八", "九", "十", "十一", "十二"}
        Dim sYear As String, sMonth As String, sDay As String
        sYear = vDate.Year
        sMonth = vDate.Month
        sDay = vDate.Day
        Dim i As Long
        For i = 0 To 10
            sYear = Replace(sYear, CStr(i), CStr(arr(i)))
        Next
        ' Counting down replaces 12, 11 and 10 whole before any single digit, so November becomes
        ' 十一; the year loop above maps 2017 digit by digit to 二〇一七.
        For i = 12 To 1 Step -1
            sMonth = Replace(sMonth, CStr(i), CStr(arr(i)))
        Next
        ' Days above 10 take a tens form first: 18 gives 十8 and then 十八, and 25 gives 二十五. Day 10
        ' divides to exactly 1, stays "10" and becomes 十 in the loop below.
        If CInt(sDay) / 10 > 1 Then
            sDay = IIf(Mid(sDay, 1, 1) = 1, "", Mid(sDay, 1, 1)) & "十" & IIf(Mid(sDay, 2, 1) = "0", "", Mid(sDay, 2, 1))
        End If
        For i = 10 To 1 Step -1
            sDay = Replace(sDay, CStr(i), CStr(arr(i)))
        Next
        ChineseDaXieDate = sYear & "年" & sMonth & "月" & sDay & "日"
    End Function
    Public Function ChineseShuZi(ByVal num) As String '专门用于书签名称数字转换汉字
        Dim sChinese As String
        sChinese = String.Empty
        Dim arr As Array
        arr = New String() {"〇", "一", "二", "三", "四", "五", "六", "七", "八", "九", "十"}
        ' This is the same tens rule as the day in ChineseDaXieDate: 23 becomes 二十三, while 10 and
        ' single digits go straight to the replacement loop.
        If CInt(num) / 10 > 1 Then
            sChinese = IIf(Mid(num, 1, 1) = 1, "", Mid(num, 1, 1)) & "十" & IIf(Mid(num, 2, 1) = "0", "", Mid(num, 2, 1))
        Else
            sChinese = CStr(num)
        End If
        For i As Integer = 10 To 1 Step -1
            sChinese = Replace(sChinese, CStr(i), CStr(arr(i)))
        Next
        ChineseShuZi = sChinese
    End Function

End Module
