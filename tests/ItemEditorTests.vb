''' <summary>
''' Drives the item editor over menus built with NewMenu, and checks the result with Describe, which
''' prints each item as "level name relpos link". Items are reached through the shared
''' UCItemEditor.MIstruct.root tree, which each test reads right after building its editor. Clicks
''' and drags are raised straight on an item's m_panel. One test instead sends real mouse input and
''' pumps the message loop until the editor reacts.
''' </summary>
Public Class ItemEditorTests
    ''' <summary>
    ''' Hosts the editor in a scrolling panel on a shown form, so item panels have handles and
    ''' screen positions before Init gets the menu and that container.
    ''' </summary>
    Private Shared Function Editor(ByVal menu As CLMMenuSystem) As UCItemEditor
        Dim container As Panel = Shown(New Panel With {.AutoScroll = True})
        Dim e As New UCItemEditor
        container.Controls.Add(e)
        e.Init(menu, container)
        Return e
    End Function

    ''' <summary>
    ''' Walks child indexes from the root; in these tests 1 is the first entry, so Item(1, 1) is the
    ''' first child of the first top-level item.
    ''' </summary>
    Private Shared Function Item(ByVal ParamArray path() As Integer) As UCItemEditor.MIstruct
        Dim mi As UCItemEditor.MIstruct = UCItemEditor.MIstruct.root
        For Each i As Integer In path
            mi = mi.children(i)
        Next
        Return mi
    End Function

    <Fact>
    Sub CommitWritesBackTheItemsThatInitRead()
        ' After the commit, RelPos counts position among siblings: Home 1 and Contact 2 at level
        ' 0, News 1 and Events 2 under Home.
        Dim menu As CLMMenuSystem = NewMenu("0|Home|home.pag", "1|News|news.pag", "1|Events", "0|Contact|mailto:me@example.org")
        ' The container here is never shown, so a read-and-commit round trip needs no visible
        ' form.
        Using editor As New UCItemEditor, container As New Panel
            editor.Init(menu, container)
            editor.CommitItemsToMenuSystem()
        End Using
        Assert.Equal("0 Home 1 home.pag" & vbLf & "1 News 1 news.pag" & vbLf & "1 Events 2" & vbLf & "0 Contact 2 mailto:me@example.org", Describe(menu))
    End Sub

    <Fact>
    Sub AClickOnThePlaceholderAddsAnItem()
        Dim menu As CLMMenuSystem = NewMenu()
        Editor(menu)
        ' With no position given, ClickItem moves the cursor to Point.Empty, away from the panel.
        ' The click turns the placeholder into MenuItem1 and adds new placeholders after it and
        ' under it, and the menu changes without a commit.
        ClickItem(Item(1))
        Assert.Equal("MenuItem1", Item(1).itemID)
        Assert.False(Item(1).bidon)
        Assert.True(Item(2).bidon)
        Assert.True(Item(1, 1).bidon)
        Assert.Equal("0 MenuItem1 1", Describe(menu))
    End Sub

    <Fact>
    Sub APressThatMovesLessThanTheDragSizeIsStillAClick()
        Dim edited As UCItemEditor = Editor(NewMenu("0|Home", "0|Contact"))
        ' Real mouse events, through xdotool. Earlier tests' editors, left open, throw on their own queued events: ignored.
        Dim ignore As Threading.ThreadExceptionEventHandler = Sub(s, e)
                                                               End Sub
        AddHandler Application.ThreadException, ignore
        ' The press starts 5 pixels inside the panel and moves 1 pixel, which stays under the drag
        ' size.
        Dim at As Point = Item(1).m_panel.PointToScreen(New Point(5, 5))
        Process.Start("xdotool", String.Format("mousemove {0} {1} mousedown 1 mousemove {2} {1} mouseup 1", at.X, at.Y, at.X + 1)).WaitForExit()
        ' Pumps messages for up to 3 seconds, until the editor has selected an item.
        Dim until As Date = Now.AddSeconds(3)
        While edited.mis_edit Is Nothing AndAlso Now < until
            Application.DoEvents()
        End While
        RemoveHandler Application.ThreadException, ignore
        Assert.Same(Item(1), edited.mis_edit)
    End Sub

    <Fact>
    Sub AClickInTheDeleteStripRemovesTheItemWithItsBranch()
        Dim menu As CLMMenuSystem = NewMenu("0|Home", "1|News", "0|Contact")
        Editor(menu)
        ' A point 9 pixels from the right edge falls in the delete strip. Home goes together with
        ' its child News, and Contact is renumbered to 1.
        ClickItem(Item(1), New Point(Item(1).m_panel.Width - 9, 5))
        Assert.Equal("0 Contact 1", Describe(menu))
    End Sub

    <Fact>
    Sub ADropMovesTheItemBeforeTheTarget()
        Dim menu As CLMMenuSystem = NewMenu("0|Home", "1|News", "0|Contact")
        Editor(menu)
        ' Dropping "Contact" on Home puts Contact first and keeps News under Home, and the move
        ' leaves exactly one undo step in the kernel.
        Raise(Item(1).m_panel, "OnDragDrop", Drag("Contact"))
        Assert.Equal("0 Contact 1" & vbLf & "0 Home 2" & vbLf & "1 News 1", Describe(menu))
        Dim kernel As CLMKernel = Nothing
        menu.GetKernel(kernel)
        Assert.Equal(1, kernel.UndoCount)
    End Sub

    <Fact>
    Sub ADropOntoTheItemsOwnDescendantIsRefused()
        Dim menu As CLMMenuSystem = NewMenu("0|Home", "1|News", "0|Contact")
        Editor(menu)
        Dim ontoChild As DragEventArgs = Drag("Home")
        ' Drag leaves Effect at None, so None here means the editor did not accept the target.
        ' Onto the sibling, it sets Move.
        Raise(Item(1, 1).m_panel, "OnDragEnter", ontoChild)
        Assert.Equal(DragDropEffects.None, ontoChild.Effect)
        Dim ontoSibling As DragEventArgs = Drag("Home")
        Raise(Item(2).m_panel, "OnDragEnter", ontoSibling)
        Assert.Equal(DragDropEffects.Move, ontoSibling.Effect)
    End Sub
End Class
