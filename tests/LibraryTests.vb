Imports System.IO
Imports Microsoft.Win32

''' <summary>FormSelectMenu reads its library from Lib/ beside the running program.</summary>
Public Class LibraryTests
    Implements IDisposable

    ''' <summary>
    ''' Lib beside the running test executable, which Dispose deletes with everything in it.
    ''' </summary>
    Private ReadOnly m_lib As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Lib")
    ''' <summary>
    ''' A new random key for each test instance, so saved window bounds never carry over between
    ''' tests.
    ''' </summary>
    Private ReadOnly m_key As String = "Software\MenuSystemTests\" & Guid.NewGuid().ToString("N") & "\"
    Private ReadOnly m_menu As CLMMenuSystem = NewMenu("0|Home")
    Private ReadOnly m_kernel As CLMKernel

    Public Sub New()
        Directory.CreateDirectory(m_lib)
        ' Writes three template files, Blue.lmt, Grey.lmt and Last.lmt, each with its display
        ' name.
        For Each t As String() In {({"Blue", "Blue bar"}), ({"Grey", "Grey tabs"}), ({"Last", "Last one"})}
            Dim template As New CLMMenuTemplate With {.TemplateName = t(1), .TemplateFilename = Path.Combine(m_lib, t(0) & ".lmt")}
            template.SaveToDisk(1)
        Next
        ' default.lml lists three entries of name, template and thumbnail, split by "-". Grey's
        ' name is NULL, which the list shows as "". Last has no thumbnail line, and the block has
        ' no closing brace.
        File.WriteAllText(Path.Combine(m_lib, "default.lml"), "Description {" & vbLf & "Standard" & vbLf & "MenuTemplates" & vbLf & "Read_Only" & vbLf & "}" & vbLf &
                          "MenuTemplates {" & vbLf & "Blue bar" & vbLf & "Lib\Blue.lmt" & vbLf & "Lib\Blue.png" & vbLf & "-" & vbLf &
                          "NULL" & vbLf & "Lib\Grey.lmt" & vbLf & "Lib\Grey.png" & vbLf & "-" & vbLf & "Last one" & vbLf & "Lib\Last.lmt" & vbLf)
        ' Its block is headed "Templates", not "MenuTemplates", and the expected list contains no
        ' "Other".
        File.WriteAllText(Path.Combine(m_lib, "other.lml"), "Description {" & vbLf & "Other" & vbLf & "MenuTemplates" & vbLf & "Read_Only" & vbLf & "}" & vbLf &
                          "Templates {" & vbLf & "Other" & vbLf & "Lib\Blue.lmt" & vbLf & "Lib\Blue.png" & vbLf & "}" & vbLf)
        ' Adds "More blue", which the list shows after the three default.lml entries.
        File.WriteAllText(Path.Combine(m_lib, "more.lml"), "Description {" & vbLf & "More" & vbLf & "MenuTemplates" & vbLf & "Read_Only" & vbLf & "}" & vbLf &
                          "MenuTemplates {" & vbLf & "More blue" & vbLf & "Lib\Blue.lmt" & vbLf & "Lib\Blue.png" & vbLf & "}" & vbLf)
        m_menu.GetKernel(m_kernel)
        ' The dialog keeps its settings under this key, so the test registry key is what Dispose
        ' removes.
        m_kernel.RegKeyBase = m_key
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(m_lib, True)
        ' False makes the delete a no-op when no test wrote the key.
        Registry.CurrentUser.DeleteSubKeyTree(m_key, False)
    End Sub

    ''' <summary>Shows the dialog and activates it, as the window manager does.</summary>
    Private Shared Function Opened(ByVal f As FormSelectMenu) As ListBox
        ' The list is read only after OnActivated has run, the same as when a real window is
        ' activated.
        If Not f.Visible Then f.Show()
        Raise(f, "OnActivated", EventArgs.Empty)
        Return Find(Of ListBox)(f, "ListBox1")
    End Function

    <Fact>
    Sub TheLibraryListsItsTemplatesAndOkHandsOneBack()
        ' With Grey.lmt as the current template, the second entry (the NULL one) starts out
        ' selected.
        Dim f As New FormSelectMenu(m_kernel, Path.Combine(m_lib, "Grey.lmt"))
        Dim list As ListBox = Opened(f)
        Dim entries As List(Of FormSelectMenu.LibTemplate) = list.Items.Cast(Of FormSelectMenu.LibTemplate)().ToList()
        Assert.Equal({"Blue bar", "", "Last one", "More blue"}, entries.Select(Function(t) t.Description))
        Assert.Equal(Path.Combine(m_lib, "Blue.png"), entries(0).Thumb)
        Assert.Null(entries(2).Thumb)
        Assert.Equal(1, list.SelectedIndex)

        ' Choosing the entry with no thumbnail and pressing OK returns Last.lmt together with its
        ' description.
        list.SelectedIndex = 2
        Click(f, "butOK")
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(Path.Combine(m_lib, "Last.lmt"), f.selectedTemplate.Filename)
        Assert.Equal("Last one", f.selectedTemplate.Description)
    End Sub

    <Fact>
    Sub TheMenuDialogLoadsTheChosenTemplateAndShowsItsName()
        Dim shownName As String = Nothing
        ' The inner handler is registered before btnSelFromLib opens the library dialog. It runs
        ' once that modal loop is idle and picks "Blue bar".
        WhenShown(Of FormMenuSystem2)(Sub(f)
                                          WhenShown(Of FormSelectMenu)(Sub(s)
                                                                           Opened(s).SelectedIndex = 0
                                                                           Click(s, "butOK")
                                                                       End Sub)
                                          Click(f, "btnSelFromLib")
                                          shownName = Find(Of TextBox)(f, "txtTemplate").Text
                                          ' The outer dialog is cancelled, yet the assertions show
                                          ' that Blue.lmt is already loaded into the menu. The
                                          ' library pick takes effect before OK.
                                          Click(f, "ButCancel")
                                      End Sub)
        NewPlugin(m_menu).ModifyDialog(m_menu, "en-US")
        Dim template As CLMMenuTemplate = Nothing
        m_menu.GetTemplate(template)
        Assert.Equal("Blue bar", shownName)
        Assert.Equal(Path.Combine(m_lib, "Blue.lmt"), template.TemplateFilename)
    End Sub

    <Fact>
    Sub TheWindowComesBackWhereItWasLeft()
        ' Moves, resizes and cancels a first dialog. A second one, only constructed and never
        ' shown, starts with those bounds read back through m_key.
        Using f As New FormSelectMenu(m_kernel, "")
            f.Show()
            f.Location = New Point(40, 50)
            f.Size = New Size(500, 300)
            Click(f, "butCancel")
        End Using
        Using f As New FormSelectMenu(m_kernel, "")
            Assert.Equal(New Rectangle(40, 50, 500, 300), f.Bounds)
        End Using
    End Sub
End Class
