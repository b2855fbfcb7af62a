' Ribbon code for bookmarks and custom ribbon XML. Button31_Click turns the selected text into a
' bookmark name and adds a numeric suffix until the name is unused. When Word rejects the name, it
' cleans the name and retries. The separate Ribbon class answers Office's GetCustomUI request with
' the text of an embedded resource and keeps the IRibbonUI passed to its load callback.
Option Explicit On

Imports Microsoft.Office.Tools.Ribbon
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Imports Office = Microsoft.Office.Core

Partial Public Class Ribbon1
    Inherits RibbonBase

    ''' <summary>
    ''' Holds the active document's bookmark count, read before the new bookmark is added.
    ''' </summary>
    Private ShuQianZongShu As Long
    Private Sub Button31_Click(sender As Object, e As RibbonControlEventArgs) Handles Button31.Click
        '对所选文字添加书签
        With Globals.ThisAddIn.Application
            On Error Resume Next
            Dim sShuQianM As String, sShuQianMtrue As String
            Dim i As Long, vBM As Word.Bookmarks
            vBM = .ActiveDocument.Bookmarks   '定义解决方案所有的书签
            ' With no document there are no bookmarks; every call below would fail and loop.
            If vBM Is Nothing Then Exit Sub
            ShuQianZongShu = vBM.Count
            sShuQianM = .Selection.Range.Text    '所选内容即首个书签
            i = 1
Loop1:      If sShuQianM = "" Then sShuQianM = "书签"
            sShuQianMtrue = sShuQianM  '保存好原始书签名称第一个
            ' Suffixes count up from 1 until a free name appears. With 距离 and 距离1 already taken,
            ' the loop tries 距离1, then 距离2, and adds 距离2. Because i is not reset on a retry, the
            ' suffix keeps climbing after a cleaned name.
            While vBM.Exists(sShuQianMtrue)
                sShuQianMtrue = sShuQianM & i '5.22.12依次命名类似左右边缘距离等参数，但调整前是：左右边缘距离，调整后是左右边缘距离1
                i = i + 1
            End While
            vBM.Add(sShuQianMtrue, .Selection.Range)
            If Err.Number <> 0 Then
                Dim sJiuM As String = sShuQianM
                ' Leading digits are stripped one at a time; otherwise QFH drops all but digits,
                ' letters and Chinese, and the name is cut to Word's 40 characters. A name that
                ' cleaning leaves as it was would fail again, so it is not retried.
                If IsNumeric(Left(sShuQianM, 1)) Then
                    Do While IsNumeric(Left(sShuQianM, 1))
                        sShuQianM = Mid(sShuQianM, 2, Len(sShuQianM))
                    Loop
                Else
                    sShuQianM = Left(QFH(sShuQianM), 40)
                End If
                Err.Clear()
                If sShuQianM <> sJiuM Then GoTo Loop1
            End If
            ' After the add, the bookmark list is sorted by location and hidden bookmarks are not
            ' shown.
            vBM.DefaultSorting = Word.WdBookmarkSortBy.wdSortByLocation
            vBM.ShowHidden = False
            vBM = Nothing
        End With
    End Sub
End Class


<ComVisible(True)> _
Public Class Ribbon
    Implements Office.IRibbonExtensibility

    Private loadedRibbon As Office.IRibbonUI

    Public Sub New()
    End Sub

    Public Function GetCustomUI(ByVal ribbonID As String) As String Implements Office.IRibbonExtensibility.GetCustomUI
        Return GetResourceText("evnelin.Ribbon.xml")
    End Function

    Public Sub Ribbon_Load(ByVal ribbonUI As Office.IRibbonUI)
        Me.loadedRibbon = ribbonUI
    End Sub

    Private Shared Function GetResourceText(ByVal resourceName As String) As String
        Dim asm As Assembly = Assembly.GetExecutingAssembly()
        Dim resourceNames() As String = asm.GetManifestResourceNames()
        Dim i As Integer
        For i = 0 To resourceNames.Length - 1
            ' Resource names are compared ignoring case, and Nothing is returned when none
            ' matches.
            If String.Compare(resourceName, resourceNames(i), StringComparison.OrdinalIgnoreCase) = 0 Then
                Using resourceReader As StreamReader = New StreamReader(asm.GetManifestResourceStream(resourceNames(i)))
                    If resourceReader IsNot Nothing Then
                        Return resourceReader.ReadToEnd()
                    End If
                End Using
            End If
        Next
        Return Nothing
    End Function
End Class
