Imports Microsoft.Office.Interop.Word
Imports Xunit

Public Class DocumentTests
    ''' <summary>
    ''' Full paths of the three files from the latest ThreeChanged call, read back by OnDisk; each
    ''' call replaces them.
    ''' </summary>
    Private Files As String()

    ''' <summary>Three files open, the last active, each document changed since it was opened.</summary>
    Private Function ThreeChanged() As Document()
        ' Open starts a fresh Application and add-in, so every ThreeChanged begins with an empty
        ' Word; the other two files join that same instance, leaving the third active.
        Dim docs = {Open("一"), App.Documents.Open(NewFile("二")), App.Documents.Open(NewFile("三"))}
        Files = docs.Select(Function(d) d.FullName).ToArray()
        For Each d In docs
            ' Range(1, 1) is the empty point after the first character, so "一" becomes "一+" and a
            ' saved file reads "一+" plus the line feed NewFile wrote.
            d.Range(1, 1).Text = "+"
        Next
        Return docs
    End Function

    Private Function OnDisk() As String()
        Return Files.Select(Function(f) IO.File.ReadAllText(f)).ToArray()
    End Function

    <Fact>
    Public Sub SaveButtonsWriteTheDocuments()
        ThreeChanged()
        Click("保存所有文档")
        Assert.Equal({"一+" & vbLf, "二+" & vbLf, "三+" & vbLf}, OnDisk())
        ThreeChanged()
        ' Only the two inactive documents are saved, so the third file keeps its old "三", and
        ' nothing is closed.
        Click("保存其他文档")
        Assert.Equal({"一+" & vbLf, "二+" & vbLf, "三" & vbLf}, OnDisk())
        Assert.Equal(3, App.Documents.Count)
    End Sub

    <Fact>
    Public Sub CloseAllQuitsWithOrWithoutSaving()
        ThreeChanged()
        Click("关闭所有文档")
        Assert.Equal({"一" & vbLf, "二" & vbLf, "三" & vbLf}, OnDisk())
        ' CInt(True) is -1 in VB, so {0, -1} means no document is left and Word has quit; the
        ' files show the changes were discarded.
        Assert.Equal({0, -1}, {App.Documents.Count, CInt(App.HasQuit)})
        ThreeChanged()
        Click("全部保存关闭")
        Assert.Equal({"一+" & vbLf, "二+" & vbLf, "三+" & vbLf}, OnDisk())
        Assert.True(App.HasQuit)
    End Sub

    <Fact>
    Public Sub CloseOthersKeepsTheActiveDocument()
        Dim docs = ThreeChanged()
        Click("关闭其他文档")
        Assert.Equal({"一" & vbLf, "二" & vbLf, "三" & vbLf}, OnDisk())
        ' Only the active third document stays open, and none of the three changes reached disk.
        Assert.Equal({docs(2)}, App.Documents)
        ThreeChanged()
        Click("保存关闭其他")
        Assert.Equal({"一+" & vbLf, "二+" & vbLf, "三" & vbLf}, OnDisk())
        Assert.Same(App.Documents(1), App.ActiveDocument)
        ' The two others are saved and closed, the active one stays unsaved, and Word keeps
        ' running, so HasQuit is 0.
        Assert.Equal({1, 0}, {App.Documents.Count, CInt(App.HasQuit)})
    End Sub
End Class
