Public Class ItemEditorTests
    <Fact>
    Sub CommitWritesBackTheItemsThatInitRead()
        Dim menu As CLMMenuSystem = NewMenu("0|Home|home.pag", "1|News|news.pag", "1|Events", "0|Contact|mailto:me@example.org")
        Using editor As New UCItemEditor, container As New Panel
            editor.Init(menu, container)
            editor.CommitItemsToMenuSystem()
        End Using
        Assert.Equal("0 Home 1 home.pag" & vbLf & "1 News 1 news.pag" & vbLf & "1 Events 2" & vbLf & "0 Contact 2 mailto:me@example.org", Describe(menu))
    End Sub
End Class
