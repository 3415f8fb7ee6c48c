''' <summary>
''' Checks the link text shown for five kinds of link: mail, web, page with anchor, gadget and
''' other. Each top-level item is selected in turn, once in the TabMenuSystem panel and once in the
''' FormMenuSystem2 dialog.
''' </summary>
Public Class LinkTests
    ''' <summary>
    ''' The page link gains its branch Parameter. The gadget link shows "GADGET : " followed by the
    ''' name that the kernel gives gadget ID 2.
    ''' </summary>
    Private Shared ReadOnly s_expected As String() = {"mailto:me@example.org", "http://example.org", "home.pag#ANCHOR_top", "GADGET : Counter", "/"}

    Private Shared Function LinkMenu() As CLMMenuSystem
        Dim menu As CLMMenuSystem = NewMenu("0|Mail|mailto:me@example.org", "0|Web|http://example.org", "0|Page|home.pag",
                                            "0|Gadget|GADGET", "0|Other|/")
        Dim kernel As CLMKernel = Nothing
        menu.GetKernel(kernel)
        kernel.Gadgets.Add(1, "Search box")
        kernel.Gadgets.Add(2, "Counter")
        Dim item As CLMMenuSystemItem = Nothing, b As CLMBranch = Nothing
        ' GetMenuSystemItem counts from 0, so 2 is Page and 3 is Gadget.
        menu.GetMenuSystemItem(2, item)
        item.GetBranch(b)
        b.Parameter = "#ANCHOR_top"
        menu.GetMenuSystemItem(3, item)
        item.GetBranch(b)
        b.GadgetID = 2
        Return menu
    End Function

    ''' <summary>Clicks each top-level item in turn and reads the link box.</summary>
    Private Shared Function LinksShownIn(ByVal view As Control) As List(Of String)
        Dim links As New List(Of String)
        ' Children 1 to 5 are the five top-level items, in menu order.
        For i As Integer = 1 To 5
            ClickItem(UCItemEditor.MIstruct.root.children(i))
            links.Add(Find(Of TextBox)(view, "txtLink").Text)
        Next
        Return links
    End Function

    <Fact>
    Sub ThePanelShowsTheSelectedItemsLink()
        Assert.Equal(s_expected, LinksShownIn(Shown(New TabMenuSystem(LinkMenu(), "en-US"))))
    End Sub

    <Fact>
    Sub TheDialogShowsTheSelectedItemsLink()
        Dim menu As CLMMenuSystem = LinkMenu()
        Dim links As List(Of String) = Nothing
        WhenShown(Of FormMenuSystem2)(Sub(f)
                                          links = LinksShownIn(f)
                                          Click(f, "ButCancel")
                                      End Sub)
        NewPlugin(menu).ModifyDialog(menu, "en-US")
        Assert.Equal(s_expected, links)
    End Sub
End Class
