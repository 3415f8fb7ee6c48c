' Edits a menu-system object: it shows the template name, loads a template from a library or saves
' a customized copy, and edits the caption and link of the item selected in UcItemEditor1. The
' selected item's branch is copied into the m_bedit working copy; the link dialog edits that copy,
' and it is written back after the dialog or when the selection moves. Each edit first pushes an
' undo record for the menu system on the kernel, then tells the kernel through
' ReflectPropertyChange or ReflectSizeChange.
Imports LMHypKernelWrp11
Imports LMUtilRes11
Imports LMWebCreatorKernelRes11

Partial Public Class TabMenuSystem

    Public m_menusystem As LMHypMenuSystemWRP11.CLMMenuSystem
    Private m_kernel As CLMKernel
    Public m_template As LMHypMenuSystemWRP11.CLMMenuTemplate
    Public lang As String
    Public slang As String
    ''' <summary>
    ''' Working copy of the selected item's branch. It is shared by selection changes, the link
    ''' dialog and UpdateMenuElement, and is only copied back into an item's branch explicitly.
    ''' </summary>
    Private m_bedit As CLMBranch = New CLMBranch
    ''' <summary>
    ''' WithEvents so that m_panel_SizeChanged runs when the assigned panel resizes. It is Nothing
    ''' until the constructor sets it.
    ''' </summary>
    Private WithEvents m_panel As SplitterPanel
    Private m_ResMan As Resources.ResourceManager = New Resources.ResourceManager("LMWebCreatorMenuSystemRes11.strings", Me.GetType().Assembly)

    Public Sub Init()
    End Sub

    ''' <summary>
    ''' lang must be a culture name with a region part, for example "it-IT". It sets this thread's
    ''' culture before InitializeComponent so localized resources load in that language. It is then
    ''' split into lang "it" and slang "IT", and a value with no hyphen makes langParts(1) throw.
    ''' </summary>
    Public Sub New(ByRef menusystem As LMHypMenuSystemWRP11.CLMMenuSystem, ByVal lang As String)
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(lang)
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(lang)
        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' The kernel must be fetched before LMInitControls, which receives it.
        menusystem.GetKernel(m_kernel)
        m_panel = SplitContainer1.Panel1
        SetMenuSystem(menusystem)
      Dim langParts() As String = lang.Split("-"c)
        me.lang = langParts(0)
        slang = langParts(1)
        Call VBHelpers.LMInitControls(Me.Controls, m_kernel)
        ' Called once by hand so the scrollbars match the initial size.
        m_panel_SizeChanged(Nothing, Nothing)
    End Sub

#Region " Menu Selection "
    Private Sub SetMenuSystem(ByRef menusystem As LMHypMenuSystemWRP11.CLMMenuSystem)
        m_menusystem = menusystem
        m_menusystem.GetTemplate(m_template)
        txtTemplate.Text = m_template.TemplateName
        UcItemEditor1.Init(m_menusystem, SplitContainer1.Panel1)
        ' Item fields stay disabled until UcItemEditor1 reports a non-Nothing selection.
        Panel7.Enabled = False
    End Sub

    Private Sub UpdateMenuElement()
        ' Undo is pushed before any change, so undoing restores the state from before this edit.
        m_kernel.PushUndoModifyObject(m_menusystem, False)

        If UcItemEditor1.mis_edit IsNot Nothing Then
            UcItemEditor1.mis_edit.caption = txtCaption.Text
            m_bedit.CopyTo(UcItemEditor1.mis_edit.branch)
        End If

        UcItemEditor1.CommitItemsToMenuSystem()
    End Sub
#End Region

#Region " Template "
    Private Sub btnSelFromLib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelFromLib.Click
        Dim frm As FormSelectMenu = New FormSelectMenu(m_kernel, m_template.TemplateFilename)
        ' The first form in OpenForms owns the dialog.
        Dim ownerForm As Form = Application.OpenForms().Item(0)
        frm.ShowDialog(ownerForm)
        If frm.DialogResult = DialogResult.OK Then
            m_kernel.PushUndoModifyObject(m_menusystem, False)
            m_menusystem.LoadTemplate(frm.selectedTemplate.Filename)
            txtTemplate.Text = m_template.TemplateName
            m_kernel.ReflectPropertyChange(m_menusystem.ObjectName)
        End If
        frm.Dispose()
    End Sub

#End Region

#Region " Link "
    Private Sub RefreshLink(ByVal b As CLMBranch)
        txtLink.Text = ""
        If b Is Nothing Then
        ElseIf b.LinkTo = "" Then
        Else
            If UCase$(Mid$(b.LinkTo, 1, 6)) = "MAILTO" Then txtLink.Text = b.LinkTo
            If UCase$(Mid$(b.LinkTo, 1, 4)) = "TEL:" Then txtLink.Text = b.LinkTo
            If UCase$(Mid$(b.LinkTo, 1, 8)) = "#ANCHOR_" Then txtLink.Text = b.LinkTo
            If UCase$(Mid$(b.LinkTo, 1, 11)) = "JAVASCRIPT:" Then txtLink.Text = b.LinkTo
            If VBHelpers.IsExternalLink(b.LinkTo) Then txtLink.Text = b.LinkTo
            If UCase$(Microsoft.VisualBasic.Right(b.LinkTo, 3)) = "PAG" Then txtLink.Text = b.LinkTo
            If UCase$(Microsoft.VisualBasic.Right(b.LinkTo, 3)) = "EXE" Then txtLink.Text = b.LinkTo
            If UCase$(Microsoft.VisualBasic.Right(b.LinkTo, 3)) = "COM" Then txtLink.Text = b.LinkTo
            ' Gadget links show the gadget's name from the kernel list. If no ID matches,
            ' gadgetName is Nothing and the text becomes "GADGET : ".
            If UCase$(Mid$(b.LinkTo, 1, 6)) = "GADGET" And b.GadgetID > 0 Then
                Dim gid() As Integer
                Dim gname() As String
                Dim gadgetName As String
                m_kernel.GetListGadget(gid, gname)
                For i As Integer = 0 To UBound(gid)
                    If gid(i) = b.GadgetID Then gadgetName = gname(i)
                Next
                txtLink.Text = "GADGET : " & gadgetName
            End If
            Dim lowerLink As String = b.LinkTo.ToLower()
            ' An anchor parameter on a .pag link is appended to it, so "home.pag" with
            ' "#ANCHOR_top" shows "home.pag#ANCHOR_top". Because this runs after the gadget test,
            ' it also takes precedence over it.
            If UCase$(Mid$(b.Parameter, 1, 8)) = "#ANCHOR_" And lowerLink.EndsWith(".pag") Then

                txtLink.Text = b.LinkTo & b.Parameter

            End If
            If txtLink.Text = "" Then txtLink.Text = b.LinkTo
        End If
    End Sub

    Private Sub butLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLink.Click

        If Not UcItemEditor1.mis_edit Is Nothing Then

            ' This local shadows the lang field, and the kernel's application language is used
            ' here.
            Dim lang As String
            m_kernel.GetAppliactionLanguage(lang)

            Dim fg As FormBranch = New FormBranch(lang, m_kernel)
            ' The dialog edits m_bedit in place. Only on OK are the changes written to the item
            ' and the link text refreshed.
            fg.SetKernelBranch(m_kernel, m_bedit)
            Dim ownerForm As Form = Application.OpenForms().Item(0)
            If fg.ShowDialog(ownerForm) = DialogResult.OK Then
                UpdateMenuElement()
                RefreshLink(m_bedit)
            End If
            fg.Dispose()
        End If
    End Sub
#End Region

#Region " Template Actions"

    Private Sub butCustomizeTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCustomizeTemplate.Click
        Dim frm As FormMenuTemplate = New FormMenuTemplate(m_template, m_kernel)
        Dim ownerForm As Form = Application.OpenForms().Item(0)
        frm.ShowDialog(ownerForm)
        If frm.DialogResult = DialogResult.OK Then

            ' A template file outside the scene path is not overwritten. Instead the customization
            ' goes to the first free CustomMenuNNN.LMT under MenuTemplates; for example, if 001
            ' and 002 exist, the name is CustomMenu003.LMT.
            If Not (m_template.TemplateFilename.Contains(m_kernel.ScnPath)) Then
                Dim foldname As String = m_kernel.ScnPath & "MenuTemplates/"
                System.IO.Directory.CreateDirectory(foldname)

                Dim fileindex As Integer = 1
                Dim filename As String = ""
                Do
                    filename = foldname & "CustomMenu" & Format$(fileindex, "000") & ".LMT"
                    ' The index is incremented after the name is built, so the loop test checks
                    ' the name just built.
                    fileindex = fileindex + 1
                Loop While System.IO.File.Exists(filename) = True
                m_template.TemplateFilename = filename
                m_template.TemplateName = m_ResMan.GetString("RES_CUSTOM_STYLE")

            End If
            Dim scnHandle As Integer
            ' The kernel's wrapped object handle is passed to SaveToDisk.
            m_kernel.GetObjectWrapped(scnHandle)
            m_template.SaveToDisk(scnHandle)
            txtTemplate.Text = m_ResMan.GetString("RES_CUSTOM_STYLE")
            m_kernel.ReflectSizeChange(m_menusystem.ObjectName)
            ' Marks the document as needing a save.
            m_kernel.ForceSave = True
        End If
        frm.Dispose()
    End Sub
    Private Sub butCustomize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCustomize.Click
    End Sub
#End Region

#Region " Selection Items "

    Private Sub UcItemEditor1_SelectionChanged(ByRef oldsel As UCItemEditor.MIstruct, ByRef newsel As UCItemEditor.MIstruct) Handles UcItemEditor1.SelectionChanged
        Panel7.Enabled = Not newsel Is Nothing

        m_kernel.PushUndoModifyObject(m_menusystem, False)

        If Not oldsel Is Nothing Then
            oldsel.caption = txtCaption.Text
            m_bedit.CopyTo(oldsel.branch)
        End If

        If Not newsel Is Nothing Then
            txtCaption.Text = newsel.caption
            newsel.branch.CopyTo(m_bedit)
            RefreshLink(m_bedit)
            txtCaption.Focus()
        End If
        ' The tree is redrawn from the root so the old item's new caption appears.
        UcItemEditor1.RefreshTree(UCItemEditor.MIstruct.root)
    End Sub
#End Region

    Private Sub TabMenuSystem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
        End Select
    End Sub

#Region " Adjust font size on zoom "


    Private Sub m_panel_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_panel.SizeChanged
        ' Any exception during the rescale is discarded, so a resize never raises from this
        ' handler.
        Try
            ' AutoScrollPosition reads back as negative offsets but is set with positive ones,
            ' hence the negation. If the panel is scrolled 40 pixels down, it reads (0,-40) and is
            ' restored with (0,40).
            Dim ppt As Drawing.Point = SplitContainer1.Panel1.AutoScrollPosition
            UcItemEditor1.ReajustScrollbars()
            SplitContainer1.Panel1.AutoScrollPosition = New Drawing.Point(-ppt.X, -ppt.Y)
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' The editor's refresh request becomes a size change on the kernel for this menu system.
    ''' </summary>
    Private Sub UcItemEditor1_NeedsRefresh() Handles UcItemEditor1.NeedsRefresh
        m_kernel.ReflectSizeChange(m_menusystem.ObjectName)
    End Sub
#End Region

    Private Sub txtCaption_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCaption.KeyDown
        If Not UcItemEditor1.mis_edit Is Nothing Then
            If e.KeyCode = Windows.Forms.Keys.Enter Then
                ' Enter is consumed instead of reaching the text box, and the caption is committed
                ' through the same path as losing focus.
                e.SuppressKeyPress = True
                txtCaption_LostFocus(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the caption to the selected item, redraws the tree, writes the items into the menu
    ''' system and notifies the kernel. It does nothing when no item is selected.
    ''' </summary>
    Private Sub txtCaption_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaption.LostFocus
        If Not UcItemEditor1.mis_edit Is Nothing Then
            m_kernel.PushUndoModifyObject(m_menusystem, False)
            UcItemEditor1.mis_edit.caption = txtCaption.Text
            UcItemEditor1.RefreshTree(UCItemEditor.MIstruct.root)
            UcItemEditor1.CommitItemsToMenuSystem()
            m_kernel.ReflectPropertyChange(m_menusystem.ObjectName)
        End If
    End Sub
End Class
