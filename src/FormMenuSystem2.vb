' Runs a dialog that edits a menu system: it sets the thread culture from a language tag, gets the
' kernel from the menu system, then binds the item tree editor, the general tab and the template
' name. Selecting an item in the tree copies its caption and branch into the caption box and the
' shared scratch branch m_bedit, and leaving that item or pressing OK copies them back. The link
' and template buttons open child dialogs that change m_bedit or m_template in place. OK commits
' the editor's items to the menu system and closes with DialogResult.OK; Cancel only closes.
Imports System.Globalization
Imports System.Resources
Imports System.Threading
Imports LMHypKernelWrp11
Imports LMUtilRes11
Imports LMHypMenuSystemWRP11
Imports LMWebCreatorKernelRes11

Public Class FormMenuSystem2
	Dim m_kernel As CLMKernel
	
	Public m_menusystem As CLMMenuSystem
    Public m_template As CLMMenuTemplate
    Dim m_title As String
    Public lang As String
    Public slang As String
    ''' <summary>
    ''' Scratch branch for the selected item; FormBranch edits it directly, and it is copied back to
    ''' the item's branch on selection change or OK.
    ''' </summary>
    Dim m_bedit As CLMBranch = New CLMBranch

    ''' <summary>
    ''' Strings such as the custom style name are looked up here, using the thread's UI culture set
    ''' in the constructor.
    ''' </summary>
    Dim m_ResMan As ResourceManager = New ResourceManager("LMWebCreatorMenuSystemRes11.strings", Me.GetType().Assembly)

    ''' <summary>
    ''' Declared WithEvents so m_panel_SizeChanged fires; the constructor assigns it to Panel1, the
    ''' same panel handed to the item editor.
    ''' </summary>
    Private WithEvents m_panel As System.Windows.Forms.SplitterPanel

    Public Sub New(ByRef menusystem As LMHypMenuSystemWRP11.CLMMenuSystem, ByVal lang As String)

        MyBase.New()
        ' The cultures are set before InitializeComponent so that localized designer resources
        ' load in the requested language; lang must be a valid culture name or CultureInfo throws.
        Thread.CurrentThread.CurrentCulture = New CultureInfo(lang)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(lang)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        m_title = Me.Text

        ' The kernel is fetched before SetMenuSystem because FillGeneralTab passes m_kernel on to
        ' the general tab.
        menusystem.GetKernel(m_kernel)

        ' Use the splitter panel
        m_panel = SplitContainer1.Panel1

       
        SetMenuSystem(menusystem)


        Dim arstr() As String
        ' For "fr-FR" this gives lang "fr" and slang "FR"; lang must contain a hyphen, otherwise
        ' arstr(1) is out of range.
        arstr = lang.Split("-")

        Me.lang = arstr(0)
        Me.slang = arstr(1)

        Call VBHelpers.LMInitControls(Controls, m_kernel)


    End Sub

#Region " Methods " '------------------------------------------------------------------
    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Initialization of this form.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub SetMenuSystem(ByRef menusystem As LMHypMenuSystemWRP11.CLMMenuSystem)
        Me.m_menusystem = menusystem

        ' GetTemplate fills m_template by reference; butCustomizeTemplate_Click later edits and
        ' saves this same object.
        m_menusystem.GetTemplate(Me.m_template)
        txtTemplate.Text = m_template.TemplateName

        UcItemEditor1.Init(m_menusystem, SplitContainer1.Panel1)
        FillGeneralTab()

        ' The item fields stay disabled until an item is selected; SelectionChanged enables them
        ' from newsel.
        Panel7.Enabled = False

    End Sub

    Private Sub FillGeneralTab()
        LmTabGeneral1.SetKernel(m_kernel)
        LmTabGeneral1.Init(Me.m_menusystem, "MnuSys")
    End Sub

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Event when user clicks ButOK button.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub ButOk_Click(sender As System.Object, e As System.EventArgs) Handles ButOk.Click
        ' The selected item's pending edits live only in txtCaption and m_bedit until a selection
        ' change, so they are flushed here before the commit.
        If Not Me.UcItemEditor1.mis_edit Is Nothing Then
            Me.UcItemEditor1.mis_edit.caption = txtCaption.Text
            Me.m_bedit.CopyTo(Me.UcItemEditor1.mis_edit.branch)
        End If

        Me.UcItemEditor1.CommitItemsToMenuSystem()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Event when user clicks ButCancel button.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub ButCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Event when user clicks btnSelFromLib button.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub btnSelFromLib_Click(sender As System.Object, e As System.EventArgs) Handles btnSelFromLib.Click

        Dim f As FormSelectMenu


        ' The picker gets the kernel and the current template filename; selectedTemplate is read
        ' only after an OK result and before Dispose.
        f = New FormSelectMenu(m_kernel, Me.m_template.TemplateFilename)
        f.ShowDialog(Me)

        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            m_menusystem.LoadTemplate(f.selectedTemplate.Filename)
            txtTemplate.Text = m_template.TemplateName

        End If
        f.Dispose()

    End Sub

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Set current branch in editor.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub RefreshLink(ByVal b As CLMBranch)
        ' The tests run in sequence and each match overwrites txtLink, so the last match wins;
        ' most of them set the raw LinkTo, and only the gadget and anchor cases change what is
        ' shown.
        Dim li() As Integer
        Dim lc() As String
        Dim i As Integer
        Dim name As String

        txtLink.Text = ""
        If Not b Is Nothing AndAlso b.LinkTo <> "" Then
            ' Mid is 1-based, and UCase makes the prefix tests case-insensitive.
            If UCase(Mid(b.LinkTo, 1, 6)) = "MAILTO" Then
                txtLink.Text = b.LinkTo
            End If
            If UCase(Mid(b.LinkTo, 1, 4)) = "TEL:" Then
                txtLink.Text = b.LinkTo
            End If
            If UCase(Mid(b.LinkTo, 1, 8)) = "#ANCHOR_" Then
                txtLink.Text = b.LinkTo
            End If
            If UCase(Mid(b.LinkTo, 1, 11)) = "JAVASCRIPT:" Then
                txtLink.Text = b.LinkTo
            End If
            If (VBHelpers.IsExternalLink(b.LinkTo)) Then
                txtLink.Text = b.LinkTo
            End If
            If UCase(Microsoft.VisualBasic.Right(b.LinkTo, 3)) = "PAG" Then
                txtLink.Text = b.LinkTo
            End If
            If UCase(Microsoft.VisualBasic.Right(b.LinkTo, 3)) = "EXE" Then
                txtLink.Text = b.LinkTo
            End If
            If UCase(Microsoft.VisualBasic.Right(b.LinkTo, 3)) = "COM" Then
                txtLink.Text = b.LinkTo
            End If
            ' li holds gadget ids and lc holds their names at matching indexes; if no id matches,
            ' name stays Nothing and the text shows "GADGET : " alone.
            If UCase(Mid(b.LinkTo, 1, 6)) = "GADGET" And b.GadgetID > 0 Then
                Call m_kernel.GetListGadget(li, lc)
                For i = 0 To UBound(li)
                    If li(i) = b.GadgetID Then
                        name = lc(i)
                    End If
                Next
                txtLink.Text = "GADGET : " & name
            End If
            Dim lowerLink As String = b.LinkTo.ToLower()
            ' A page link with an anchor parameter is shown joined: LinkTo "home.pag" with
            ' Parameter "#anchor_top" shows "home.pag#anchor_top".
            If UCase(Mid(b.Parameter, 1, 8)) = "#ANCHOR_" And lowerLink.EndsWith(".pag") Then
                txtLink.Text = b.LinkTo & b.Parameter
            End If

            ' Fallback, so any non-empty LinkTo that matched no test is still displayed.
            If (txtLink.Text = "") Then
                txtLink.Text = b.LinkTo
            End If
    End If

    End Sub

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Select the link for the current branch.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub butLink_Click(sender As System.Object, e As System.EventArgs) Handles butLink.Click

        Dim f As FormBranch
        Dim lang As String

        ' With no item selected there is no branch to edit.
        If Me.UcItemEditor1.mis_edit Is Nothing Then
            Exit Sub
        End If
        Me.m_kernel.GetAppliactionLanguage(lang)
        f = New FormBranch(lang, m_kernel)
        ' The dialog edits m_bedit rather than the item's branch; the item gets the changes later
        ' through CopyTo.
        f.SetKernelBranch(m_kernel, Me.m_bedit)
        Dim r As Windows.Forms.DialogResult
        r = f.ShowDialog(Me)
        If (r = Windows.Forms.DialogResult.OK) Then
            Call Me.RefreshLink(Me.m_bedit)
        End If
        f.Dispose()

    End Sub

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Customize the template.
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub butCustomizeTemplate_Click(sender As System.Object, e As System.EventArgs) Handles butCustomizeTemplate.Click

        Dim f As FormMenuTemplate
        f = New FormMenuTemplate(Me.m_template, m_kernel)

        f.ShowDialog(Me)
        If f.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim scnHandle As Integer
            Dim strFolder As String
            ' A template outside the scenario folder is saved into its MenuTemplates subfolder
            ' under the first free name: if CustomMenu001.LMT exists and CustomMenu002.LMT does
            ' not, the loop builds 001, finds it taken, then builds 002 and stops.
            If Me.m_template.TemplateFilename.Contains(m_kernel.ScnPath) = False Then
                strFolder = m_kernel.ScnPath + "MenuTemplates/"
                ' CreateDirectory does nothing when the folder already exists.
                System.IO.Directory.CreateDirectory(strFolder)
                Dim ix As Integer = 1
                Dim strFileName As String = ""
                Do
                    strFileName = strFolder + "CustomMenu" + Format(ix, "000") + ".LMT"
                    ix = ix + 1
                Loop While IO.File.Exists(strFileName)
                Me.m_template.TemplateFilename = strFileName
                Me.m_template.TemplateName = m_ResMan.GetString("RES_CUSTOM_STYLE")
            End If
            ' The kernel supplies the handle that SaveToDisk needs.
            Call Me.m_kernel.GetObjectWrapped(scnHandle)
            Call Me.m_template.SaveToDisk(scnHandle)

            txtTemplate.Text = m_ResMan.GetString("RES_CUSTOM_STYLE")
        End If
        f.Dispose()

    End Sub

#End Region

    '''-------------------------------------------------------------------------
    ''' <summary>
    '''     Customize the current branch.
    ''' 	WARNING ! NOT IMPLEMENTED YET !
    ''' </summary>
    '''-------------------------------------------------------------------------
    Private Sub butCustomize_Click(sender As System.Object, e As System.EventArgs) Handles butCustomize.Click
    End Sub


#Region " Events on the editor " '--------------------------------------------------------

    Private Sub UcItemEditor1_SelectionChanged(ByRef oldsel As UCItemEditor.MIstruct, ByRef newsel As UCItemEditor.MIstruct) Handles UcItemEditor1.SelectionChanged

        ' The fields are enabled only when a new item is selected, so clearing the selection locks
        ' them.
        Panel7.Enabled = Not newsel Is Nothing

        ' The old item is saved before the new one is loaded because both pass through the one
        ' shared m_bedit; in the reverse order the new item's branch would overwrite the old one's
        ' edits.
        If Not oldsel Is Nothing Then
            oldsel.caption = txtCaption.Text

            Me.m_bedit.CopyTo(oldsel.branch)
        End If
        If Not newsel Is Nothing Then
            txtCaption.Text = newsel.caption

            newsel.branch.CopyTo(Me.m_bedit)

            RefreshLink(Me.m_bedit)

            txtCaption.Focus()
        End If

        ' The tree is redrawn from the root so the caption saved into oldsel appears at once.
        UcItemEditor1.RefreshTree(UCItemEditor.MIstruct.root)

    End Sub

    Private Sub txtCaption_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCaption.KeyDown

        If Not UcItemEditor1.mis_edit Is Nothing Then
            ' Enter applies the caption immediately without changing the selection;
            ' SuppressKeyPress stops the key from reaching the text box.
            If e.KeyCode = Keys.Enter Then
                Me.UcItemEditor1.mis_edit.caption = Me.txtCaption.Text
                Me.UcItemEditor1.RefreshTree(UCItemEditor.MIstruct.root)
                e.SuppressKeyPress = True
            End If
        End If

    End Sub



#End Region

    Private Sub FormMenuSystem2_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Activation reruns the scroll adjustment; the handler ignores its arguments, so Nothing
        ' is passed.
        Me.m_panel_SizeChanged(Nothing, Nothing)
    End Sub

    Private Sub FormMenuSystem2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
        End Select
    End Sub


    Private Sub m_panel_SizeChanged(sender As Object, e As System.EventArgs) Handles m_panel.SizeChanged
        ' The scroll position is saved, the editor resizes its scrollbars, and the position is
        ' restored negated; any exception is discarded so resizing goes on.
        Try
            Dim p As Point
            p = Me.SplitContainer1.Panel1.AutoScrollPosition
            Me.UcItemEditor1.ReajustScrollbars()
            ' The getter reads the position back negative; the setter takes it positive.
            Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(-p.X, -p.Y)

        Catch
        End Try
    End Sub

End Class
