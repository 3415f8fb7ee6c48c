Public Class LinkTests
    <Fact>
    Sub SelectingAnItemShowsItsLink()
        Dim menu As CLMMenuSystem = NewMenu("0|Mail|mailto:me@example.org", "0|Web|http://example.org", "0|Page|home.pag",
                                            "0|Gadget|GADGET", "0|Other|somewhere")
        Dim kernel As CLMKernel = Nothing
        menu.GetKernel(kernel)
        kernel.Gadgets.Add(1, "Search box")
        kernel.Gadgets.Add(2, "Counter")
        Dim item As CLMMenuSystemItem = Nothing, b As CLMBranch = Nothing
        menu.GetMenuSystemItem(2, item)
        item.GetBranch(b)
        b.Parameter = "#ANCHOR_top"
        menu.GetMenuSystemItem(3, item)
        item.GetBranch(b)
        b.GadgetID = 2

        Dim tab As TabMenuSystem = Shown(New TabMenuSystem(menu, "en-US"))
        Dim links As New List(Of String)
        For i As Integer = 1 To 5
            ClickItem(UCItemEditor.MIstruct.root.children(i))
            links.Add(Find(Of TextBox)(tab, "txtLink").Text)
        Next
        Assert.Equal({"mailto:me@example.org", "http://example.org", "home.pag#ANCHOR_top", "GADGET : Counter", "somewhere"}, links)
    End Sub
End Class
