Imports System.Globalization
Imports System.Threading

Public Class ModifyDialogTests
    ''' <summary>
    ''' Selects the first item by setting mis_edit directly, renames it to "Start", then presses the
    ''' given button.
    ''' </summary>
    Private Shared Function EditFirstCaptionThen(ByVal button As String) As Action(Of FormMenuSystem2)
        Return Sub(f)
                   Dim editor As UCItemEditor = Find(Of UCItemEditor)(f, "UcItemEditor1")
                   editor.mis_edit = UCItemEditor.MIstruct.root.children(1)
                   Find(Of TextBox)(f, "txtCaption").Text = "Start"
                   Click(f, button)
               End Sub
    End Function

    <Fact>
    Sub OkWritesTheEditedItemsBack()
        Dim menu As CLMMenuSystem = NewMenu("0|Home", "1|News", "0|Contact")
        WhenShown(EditFirstCaptionThen("ButOk"))
        ' OK returns True and commits the edited caption. It also renumbers RelPos to 1, 1, 2.
        Assert.True(NewPlugin(menu).ModifyDialog(menu, "en-US"))
        Dim first As CLMMenuSystemItem = Nothing
        menu.GetMenuSystemItem(0, first)
        Assert.Equal("Start", first.CaptionNormal)
        Assert.Equal("0 Home 1" & vbLf & "1 News 1" & vbLf & "0 Contact 2", Describe(menu))
    End Sub

    <Fact>
    Sub CancelWritesNothing()
        Dim menu As CLMMenuSystem = NewMenu("0|Home", "1|News", "0|Contact")
        WhenShown(EditFirstCaptionThen("ButCancel"))
        ' Cancel returns False. RelPos stays at the 0 that NewMenu left, which shows that no
        ' commit ran.
        Assert.False(NewPlugin(menu).ModifyDialog(menu, "en-US"))
        Dim first As CLMMenuSystemItem = Nothing
        menu.GetMenuSystemItem(0, first)
        Assert.Equal("Home", first.CaptionNormal)
        Assert.Equal("0 Home 0" & vbLf & "1 News 0" & vbLf & "0 Contact 0", Describe(menu))
    End Sub

    <Fact>
    Sub TheHostsChineseCodeOpensInZhTW()
        Dim menu As CLMMenuSystem = NewMenu("0|Home")
        Dim shownIn As String = Nothing
        WhenShown(Of FormMenuSystem2)(Sub(f)
                                          ' Reads the culture while the dialog is up: the host's
                                          ' "cht-TW" is opened as zh-TW.
                                          shownIn = Thread.CurrentThread.CurrentUICulture.Name
                                          Click(f, "ButCancel")
                                      End Sub)
        Try
            NewPlugin(menu).ModifyDialog(menu, "cht-TW")
        Finally
            ' The dialog changes this thread's cultures, so both are reset for later tests on the
            ' same thread.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
        End Try
        Assert.Equal("zh-TW", shownIn)
    End Sub

    <Fact>
    Sub ALanguageWithoutRegionFails()
        Dim menu As CLMMenuSystem = NewMenu("0|Home")
        Try
            ' A code with no region part, such as "fr", ends in IndexOutOfRangeException.
            Assert.Throws(Of IndexOutOfRangeException)(Sub() NewPlugin(menu).ModifyDialog(menu, "fr"))
        Finally
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
        End Try
    End Sub
End Class
