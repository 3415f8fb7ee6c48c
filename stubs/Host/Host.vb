' Stand-in for the website builder, the host program that loads this plug-in. It does the host's
' part and no more: it makes a kernel and a menu system, creates the plug-in by its COM ProgId,
' shows it in a property grid, docks its panel, opens its dialog, and prints the menu to standard
' output after each change so that a run can be read.
Imports System.IO
Imports LMHypKernelWrp11
Imports LMHypMenuSystemWRP11
Imports LMWebCreatorMenuSystemRes11

Module Host
    Private m_kernel As CLMKernel
    Private m_menu As CLMMenuSystem
    Private m_lang As String
    Private m_form As Form
    Private m_tab As TabMenuSystem
    Private m_grid As New PropertyGrid With {.Dock = DockStyle.Right, .Width = 300}

    ''' <summary>Host.exe [site folder] [menu file] [language]</summary>
    <STAThread>
    Sub Main(ByVal args() As String)
        Dim site As String = If(args.Length > 0, args(0), Path.Combine(Path.GetTempPath(), "menusite" & Process.GetCurrentProcess().Id))
        Directory.CreateDirectory(site)
        m_lang = If(args.Length > 2, args(2), "en-US")
        m_kernel = New CLMKernel With {.ScnPath = Path.GetFullPath(site).TrimEnd("/"c) & "/", .Language = m_lang}
        m_kernel.Gadgets.Add(1, "Search box")
        m_kernel.Gadgets.Add(2, "Visitor counter")
        ' Printed once the plug-in's handler has finished, so that the printout shows the whole change.
        AddHandler m_kernel.Reflected,
            Sub(name) m_form.BeginInvoke(Sub()
                                             PrintMenu("reflected " & name)
                                             m_grid.Refresh()
                                         End Sub)

        m_menu = New CLMMenuSystem(m_kernel) With {.ObjectName = "Menu1"}
        m_menu.LoadTemplate(FirstLibraryTemplate())
        If args.Length > 1 Then ReadMenuFile(args(1))
        m_menu.RecalcWH()

        ' The builder finds the plug-in through its COM registration; here it is loaded by name.
        Reflection.Assembly.Load("LMWebCreatorMenuSystemRes11")
        Dim plugin As Object = CreateObject("LMWebCreatorMenuSystemRes11.NETComClass")
        plugin.SetObject(m_menu)
        plugin.Init(m_kernel, m_grid)

        m_form = New Form With {.Text = "Menu host: " & m_kernel.ScnPath, .Size = New Size(1000, 700)}
        Dim butMenu As New Button With {.Text = "Menu...", .Dock = DockStyle.Top}
        AddHandler butMenu.Click,
            Sub()
                Console.WriteLine("ModifyDialog returned " & plugin.ModifyDialog(m_menu, m_lang))
                PrintMenu("after ModifyDialog")
                ' The editor's tree root is shared, so the dialog took it over: a new panel reads it anew.
                DockPanel()
                m_grid.Refresh()
            End Sub
        AddHandler m_form.FormClosed, Sub() PrintMenu("closed")
        m_form.Controls.Add(m_grid)
        m_form.Controls.Add(butMenu)
        DockPanel()
        PrintMenu("started")
        Application.Run(m_form)
    End Sub

    Private Sub DockPanel()
        If m_tab IsNot Nothing Then
            m_form.Controls.Remove(m_tab)
            m_tab.Dispose()
        End If
        ' The panel takes a .NET culture name: the builder's own "cht-TW" is "zh-TW" there.
        m_tab = New TabMenuSystem(m_menu, If(m_lang = "cht-TW", "zh-TW", m_lang)) With {.Dock = DockStyle.Fill}
        m_form.Controls.Add(m_tab)
        m_tab.BringToFront()
    End Sub

    ''' <summary>The file of the first template that Lib/default.lml lists.</summary>
    Private Function FirstLibraryTemplate() As String
        Dim dir As String = Path.GetDirectoryName(Application.ExecutablePath)
        Dim lines() As String = File.ReadAllLines(Path.Combine(dir, "Lib", "default.lml"))
        Dim i As Integer = Array.FindIndex(lines, Function(l) l.Trim() = "MenuTemplates {")
        Return Path.Combine(dir, lines(i + 2).Trim().Replace("\"c, "/"c))
    End Function

    ''' <summary>One item a line: a leading tab for each level, then the caption, "|" and the link.</summary>
    Private Sub ReadMenuFile(ByVal fileName As String)
        For Each line As String In File.ReadAllLines(fileName)
            If line.Trim() = "" Then Continue For
            Dim item As CLMMenuSystemItem = Nothing
            m_menu.AppendMenuSystemItem(item)
            Dim n As Integer
            m_menu.GetMenuSystemItemsCount(n)
            Dim parts() As String = line.TrimStart(ControlChars.Tab).Split("|"c)
            item.Indentation = line.Length - line.TrimStart(ControlChars.Tab).Length
            item.LogicalName = "MenuItem" & n
            item.CaptionNormal = parts(0).Trim()
            Dim b As CLMBranch = Nothing
            item.GetBranch(b)
            If parts.Length > 1 Then b.LinkTo = parts(1).Trim()
        Next
    End Sub

    Private Sub PrintMenu(ByVal reason As String)
        Dim t As CLMMenuTemplate = Nothing
        m_menu.GetTemplate(t)
        Console.WriteLine("-- {0}: {1}, template ""{2}"" ({3}), undo count {4}, ForceSave {5}", reason, m_menu.ObjectName,
                          t.TemplateName, t.TemplateFilename, m_kernel.UndoCount, m_kernel.ForceSave)
        Dim n As Integer
        m_menu.GetMenuSystemItemsCount(n)
        For i As Integer = 0 To n - 1
            Dim item As CLMMenuSystemItem = Nothing
            m_menu.GetMenuSystemItem(i, item)
            Dim b As CLMBranch = Nothing
            item.GetBranch(b)
            Console.WriteLine("{0}{1} level={2} ""{3}"" relpos={4} link={5} param={6} gadget={7}", New String(" "c, 2 * item.Indentation),
                              item.LogicalName, item.Indentation, item.CaptionNormal, item.RelPos, b.LinkTo, b.Parameter, b.GadgetID)
        Next
    End Sub
End Module
