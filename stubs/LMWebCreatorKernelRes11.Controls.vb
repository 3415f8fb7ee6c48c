' Plain stand-ins for the host's dialogs, controls and helpers (namespace LMWebCreatorKernelRes11).
' The host's own link, mask, colour and file dialogs can't be had; these do the same job plainly.
Imports System.IO
Imports LMHypKernelWrp11

Namespace LMWebCreatorKernelRes11

    Public Module VBHelpers
        ''' <summary>Hands the kernel to the host's controls that need it.</summary>
        Public Sub LMInitControls(ByVal controls As Control.ControlCollection, ByVal kernel As CLMKernel)
            For Each c As Control In controls
                If TypeOf c Is UCLibColorCombo Then CType(c, UCLibColorCombo).Init(kernel)
                LMInitControls(c.Controls, kernel)
            Next
        End Sub

        Public Function IsExternalLink(ByVal link As String) As Boolean
            Dim l As String = LCase(link)
            Return l.StartsWith("http://") OrElse l.StartsWith("https://") OrElse l.StartsWith("ftp://") OrElse l.StartsWith("www.")
        End Function

        ''' <summary>Keeps a form inside the working area of its screen.</summary>
        Public Sub ForceOnScreen(ByVal form As Form)
            Dim wa As Rectangle = Screen.FromControl(form).WorkingArea
            form.Width = Math.Min(form.Width, wa.Width)
            form.Height = Math.Min(form.Height, wa.Height)
            form.Left = Math.Max(wa.Left, Math.Min(form.Left, wa.Right - form.Width))
            form.Top = Math.Max(wa.Top, Math.Min(form.Top, wa.Bottom - form.Height))
        End Sub
    End Module

    ''' <summary>The host's general tab: here, a text box for the object's name.</summary>
    Public Class LMTabGeneral
        Inherits UserControl

        Private m_kernel As CLMKernel
        Private m_object As Object
        Private WithEvents txtName As New TextBox With {.Dock = DockStyle.Top}

        Public Sub New()
            Controls.Add(txtName)
        End Sub

        Public Sub SetKernel(ByVal k As CLMKernel)
            m_kernel = k
        End Sub

        Public Sub Init(ByVal obj As Object, ByVal prefix As String)
            m_object = obj
            txtName.Text = obj.ObjectName
        End Sub

        Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtName.TextChanged
            If m_object IsNot Nothing Then m_object.ObjectName = txtName.Text
        End Sub
    End Class

    ''' <summary>The host's colour picker: a button that shows its colour and opens a ColorDialog.</summary>
    Public Class UCLibColorCombo
        Inherits UserControl

        Private m_kernel As CLMKernel
        Private m_couleur As String = ""
        Private WithEvents butColor As New Button With {.Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(butColor)
        End Sub

        Public Property CheckBoxTrans As Boolean
        Public Property ComboOffsetX As Integer
        Public Property HideTrans As Boolean
        Public Property LabelOffsetX As Integer
        Public Property NoPalette As Boolean

        Public Sub Init(ByVal k As CLMKernel)
            m_kernel = k
        End Sub

        ''' <summary>The colour as "#RRGGBB", or the name of one of the host's palette colours.</summary>
        Public Property Couleur As String
            Get
                Return m_couleur
            End Get
            Set(ByVal value As String)
                m_couleur = value
                butColor.Text = value
                If value IsNot Nothing AndAlso value.StartsWith("#") Then butColor.BackColor = ColorTranslator.FromHtml(value)
            End Set
        End Property

        Private Sub butColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butColor.Click
            Using dlg As New ColorDialog With {.Color = butColor.BackColor}
                If dlg.ShowDialog(Me) = DialogResult.OK Then Couleur = ColorTranslator.ToHtml(Color.FromArgb(dlg.Color.ToArgb()))
            End Using
        End Sub
    End Class

    ''' <summary>A dialog with OK and Cancel below its content.</summary>
    Public Class FormOkCancel
        Inherits Form

        Protected WithEvents butOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Protected butCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

        Public Sub New()
            Dim p As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 32, .FlowDirection = FlowDirection.RightToLeft}
            p.Controls.AddRange(New Control() {butCancel, butOK})
            Controls.Add(p)
            AcceptButton = butOK
            CancelButton = butCancel
            StartPosition = FormStartPosition.CenterParent
        End Sub
    End Class

    ''' <summary>The host's link dialog: the link, its parameter and a gadget from the kernel's list.</summary>
    Public Class FormBranch
        Inherits FormOkCancel

        Private m_branch As CLMBranch
        Private m_gadgetIds() As Integer = {}
        Private txtLink As New TextBox With {.Dock = DockStyle.Top}
        Private txtParameter As New TextBox With {.Dock = DockStyle.Top}
        Private WithEvents cboGadget As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}

        Public Sub New(ByVal lang As String, ByVal kernel As CLMKernel)
            Text = "Link"
            Height = 200
            Controls.AddRange(New Control() {cboGadget, New Label With {.Text = "Gadget", .Dock = DockStyle.Top},
                txtParameter, New Label With {.Text = "Parameter", .Dock = DockStyle.Top},
                txtLink, New Label With {.Text = "Link", .Dock = DockStyle.Top}})
        End Sub

        Public Sub SetKernelBranch(ByVal kernel As CLMKernel, ByVal branch As CLMBranch)
            m_branch = branch
            Dim names() As String = {}
            kernel.GetListGadget(m_gadgetIds, names)
            cboGadget.Items.Add("(none)")
            cboGadget.Items.AddRange(names)
            cboGadget.SelectedIndex = Array.IndexOf(m_gadgetIds, branch.GadgetID) + 1
            txtLink.Text = branch.LinkTo
            txtParameter.Text = branch.Parameter
        End Sub

        Private Sub cboGadget_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cboGadget.SelectionChangeCommitted
            If cboGadget.SelectedIndex > 0 Then txtLink.Text = "GADGET"
        End Sub

        Private Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
            m_branch.LinkTo = txtLink.Text
            m_branch.Parameter = txtParameter.Text
            m_branch.GadgetID = If(cboGadget.SelectedIndex > 0, m_gadgetIds(cboGadget.SelectedIndex - 1), 0)
        End Sub
    End Class

    ''' <summary>The host's mask dialog: a source image and a list of masks over it, each an image file.</summary>
    Public Class FormMaskAdmin
        Inherits FormOkCancel

        Private m_kernel As CLMKernel
        Private m_masks As New List(Of String())
        Private m_saved As List(Of String())
        Private m_savedSource As String
        Private txtSource As New TextBox With {.Dock = DockStyle.Fill, .ReadOnly = True}
        Private WithEvents butSource As New Button With {.Text = "Source...", .Dock = DockStyle.Right}
        Private lstMasks As New ListBox With {.Dock = DockStyle.Fill}
        Private WithEvents butAdd As New Button With {.Text = "Add...", .Dock = DockStyle.Top}
        Private m_openFile As New ClassOpenFile

        Public Source As String = ""

        Public Sub New()
            Text = "Masks"
            Controls.Add(lstMasks)
            Controls.Add(butAdd)
            Dim p As New Panel With {.Dock = DockStyle.Top, .Height = butSource.Height}
            p.Controls.AddRange(New Control() {txtSource, butSource})
            Controls.Add(p)
        End Sub

        Public Sub Init(ByVal k As CLMKernel)
            m_kernel = k
            m_openFile.m_kernel = k
        End Sub

        Public Sub PushMask(ByVal name As String, ByVal path As String)
            m_masks.Add(New String() {name, path})
            lstMasks.Items.Add(name & " (" & path & ")")
        End Sub

        Public Sub ClearMasks()
            m_masks.Clear()
            lstMasks.Items.Clear()
        End Sub

        Public Function GetMaskCount() As Integer
            Return m_masks.Count
        End Function

        Public Sub GetMask(ByVal index As Integer, ByRef path As String, ByRef name As String)
            name = m_masks(index)(0)
            path = m_masks(index)(1)
        End Sub

        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            m_saved = New List(Of String())(m_masks)
            m_savedSource = Source
            txtSource.Text = Source
            MyBase.OnShown(e)
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            If DialogResult <> DialogResult.OK AndAlso m_saved IsNot Nothing Then
                Source = m_savedSource
                ClearMasks()
                For Each m As String() In m_saved
                    PushMask(m(0), m(1))
                Next
            End If
            MyBase.OnFormClosed(e)
        End Sub

        Private Sub butAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butAdd.Click
            Dim f As String = m_openFile.GetImageFile(Me, "", True)
            If f <> "" Then PushMask(Path.GetFileNameWithoutExtension(f), f)
        End Sub

        Private Sub butSource_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butSource.Click
            Dim f As String = m_openFile.GetImageFile(Me, Source, True)
            If f <> "" Then
                Source = f
                txtSource.Text = f
            End If
        End Sub
    End Class

    Public Class ClassOpenFile
        Public m_kernel As CLMKernel

        ''' <summary>Asks for an image file; "" when cancelled.</summary>
        Public Function GetImageFile(ByVal owner As IWin32Window, ByVal currentPath As String, ByVal b As Boolean) As String
            Using dlg As New OpenFileDialog With {.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files|*.*", .FileName = currentPath}
                If dlg.ShowDialog(owner) = DialogResult.OK Then Return dlg.FileName
            End Using
            Return ""
        End Function
    End Class

    ''' <summary>The host's path helper.</summary>
    Public Class ClassPathUtilities
        ''' <summary>A rooted name comes back unchanged; any other is joined to basePath.</summary>
        Public Function FileToAbsolutePath(ByVal basePath As String, ByVal fileName As String) As String
            Dim f As String = fileName.Replace("\"c, Path.DirectorySeparatorChar)
            If Path.IsPathRooted(f) Then Return fileName
            Return Path.Combine(basePath, f)
        End Function
    End Class

End Namespace
