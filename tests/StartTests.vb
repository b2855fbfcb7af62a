Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub RibbonLoadsAsTheAddInsOwn()
        Open("甲")
        ' Single throws unless the ribbon carries exactly one tab, the add-in's own.
        Dim tab = Ribbon.Tabs.Single()
        Assert.Equal("独孤九剑", tab.Label)
        Assert.Equal({"官网", "文档跳动", "表格", "段落", "审核说明", "域", "保存关闭"}, tab.Groups.Select(Function(g) g.Label))
        ' Every control on the ribbon must have an image set.
        Assert.All(WordHost.Controls(Ribbon), Sub(c) Assert.NotNull(c.Image))
        ' The Globals the add-in uses must point to the very ribbon and Application the host
        ' started.
        Assert.Same(Ribbon, evnelin.Globals.Ribbons.Ribbon1)
        Assert.Same(App, evnelin.Globals.ThisAddIn.Application)
    End Sub

    <Fact>
    Public Sub XmlRibbonServesTheEmbeddedCustomUI()
        ' GetCustomUI returns XML whose root must be customUI, wired to call Ribbon_Load on load.
        Dim ui = XDocument.Parse(New evnelin.Ribbon().GetCustomUI("Microsoft.Word.Document")).Root
        Assert.Equal("customUI", ui.Name.LocalName)
        Assert.Equal("Ribbon_Load", ui.@onLoad)
    End Sub
End Class
