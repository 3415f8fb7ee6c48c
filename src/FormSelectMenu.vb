Option Explicit On 
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports LMWebCreatorKernelRes11
Imports LMHypKernelWrp11

'=====================================
' dlg to select a menu template
'=====================================

Partial Public Class FormSelectMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Exact, case-sensitive match against each template's absolute Filename in UpdateListView; the
    ''' entry that matches is preselected when the list opens.
    ''' </summary>
    Private m_currentFilename As String
    ''' <summary>
    ''' Set after the first activation, because Activated fires each time the form regains focus and
    ''' the library must only be read once.
    ''' </summary>
    Private m_blnInitDone As Boolean = False
    Private m_kernel As CLMKernel

    ''' <summary>
    ''' One entry of a library file, built in LoadFile from a description line, a file line and a
    ''' thumbnail line; Filename and Thumb hold absolute paths.
    ''' </summary>
    Public Class LibTemplate
        Public Description As String
        Public Filename As String
        Public Thumb As String
        Public ReadOnly Property Text() As String
            Get
                Return Description
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Holds the header values and the accumulated templates of the library files; one instance
    ''' (cat) is filled by every call to LoadFile.
    ''' </summary>
    Public Class Categorie
        Public name As String
        Public read_only As Boolean
        Public removable As Boolean
        Public LibFilename As String
        Public Filename As String
        Public Thumbnail As String
        ''' <summary>
        ''' A VB Collection is 1-based, which is why UpdateListView loops from 1 to Count.
        ''' </summary>
        Public ListObjects As New Collection
    End Class
    Public cat As New Categorie
    Public selectedTemplate As LibTemplate
    ''' <summary>
    ''' Empty until the first activation and always ends in "/"; LoadLibFiles and every path
    ''' conversion depend on it, so nothing may read files before OnActivated runs.
    ''' </summary>
    Private apppath As String
    Private m_ResMan As Resources.ResourceManager = _
        New Resources.ResourceManager("LMWebCreatorMenuSystemRes11.strings", _
                                        Me.GetType.Assembly)
    '=====================================
    ' want to go back to last position 
    '=====================================

    Private m_loadingReg As Boolean = False


    ''' <summary>
    ''' Only restores the window and sets up controls; templates are loaded later in OnActivated.
    ''' With the list still empty, CheckControlContext leaves OK disabled.
    ''' </summary>
    Public Sub New(ByVal kern As CLMKernel, ByVal currentFilename As String)
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_currentFilename = currentFilename
        m_kernel = kern
        LoadWindowState()
        LMInitControls(Me.Controls, m_kernel)
        CheckControlContext()

    End Sub 'New

    ''' <summary>
    ''' Declared as Object, so FileToAbsolutePath is resolved by late binding at run time rather
    ''' than checked when compiling.
    ''' </summary>
    Public Property PathUtilities() As Object = New ClassPathUtilities

    Protected Overrides Sub OnActivated(ByVal e As EventArgs)
        'If not initialized, do it now
        If Not m_blnInitDone Then
            Dim fi As New System.IO.FileInfo(Application.ExecutablePath)
            ' The trailing separator is needed because "Lib/..." is appended directly.
            apppath = fi.Directory.FullName & "/"
            RefreshDlg()
            m_blnInitDone = True
        End If
    End Sub 'OnActivated

    Public Sub CheckControlContext()
        ' OK is usable only while a row is selected; Enter and double-click bypass this, so
        ' butOK_Click checks the selection again.
        butOK.Enabled = (ListBox1.SelectedIndex <> -1)

    End Sub 'CheckControlContext
    Private Sub RefreshDlg()

        LoadLibFiles()
        UpdateListView()

    End Sub 'RefreshDlg


    ''' <summary>
    ''' Rebuilds the list from cat in load order, default.lml first. If several entries match
    ''' m_currentFilename, the last one stays selected.
    ''' </summary>
    Private Sub UpdateListView()
        ListBox1.Items.Clear()
        ListBox1.BeginUpdate()
        Dim no_cat As Integer
        For no_cat = 1 To cat.ListObjects.Count
            Dim s As LibTemplate = CType(cat.ListObjects(no_cat), LibTemplate)
            ListBox1.Items.Add(s)
            If s.Filename = m_currentFilename Then
                ListBox1.SelectedIndex = ListBox1.Items.Count - 1
            End If
        Next no_cat
        ListBox1.EndUpdate()

    End Sub 'UpdateListView


    ''' <summary>
    ''' Expected layout: "Description {", a name line, a line containing "MenuTemplates", a flags
    ''' line, a thumbnail line, then lines skipped up to "MenuTemplates {", then groups of
    ''' description, file, thumbnail and one extra line, ending at "}".
    ''' </summary>
    Private Sub LoadFile(ByVal libfilename As String)
        ' Opened before the Try, so a missing or locked file throws to the caller instead of being
        ' ignored.
        Dim rdfile As New StreamReader(libfilename, Encoding.UTF8)
        Dim ch, libname As String
        Dim read_only, removable As Boolean
        Dim s As LibTemplate
        Try
            ' ReadLine returns Nothing at end of file, so Trim throws on a truncated file; the
            ' outer Catch then ends parsing and the file is closed below.
            ch = rdfile.ReadLine.Trim

            If (ch <> "Description {") Then
                'E_LMC_FILEBADHEADER
                rdfile.Close()
                Exit Sub

            Else
                libname = rdfile.ReadLine.Trim

                ch = rdfile.ReadLine.Trim

                ' InStr returns 0 when the text is absent; the match is case-sensitive because of
                ' CompareMethod.Binary.
                If InStr(ch, "MenuTemplates", CompareMethod.Binary) <= 0 Then
                    'E_LMC_FILEBADIDTYPE)
                    rdfile.Close()
                    Exit Sub

                Else
                    removable = False
                    read_only = True
                    ch = rdfile.ReadLine.Trim

                    ' The nonzero InStr position converts to True, so any occurrence of the flag
                    ' word anywhere on the line counts.
                    If InStr(ch, "Read_Write", CompareMethod.Binary) Then _
                        read_only = False

                    If InStr(ch, "Removable", CompareMethod.Binary) Then _
                        removable = True

                    Dim global_thumb_filename As String = rdfile.ReadLine.Trim()
                    ' A "}" here means the header had no thumbnail line, so the placeholder "NULL"
                    ' is used and the brace is not treated as a path.
                    If global_thumb_filename = "}" Then
                        global_thumb_filename = "NULL"
                    End If

                    ' PathUtilities is the host's path helper: a relative name is read from the
                    ' executable's folder.
                    global_thumb_filename = PathUtilities.FileToAbsolutePath(apppath, global_thumb_filename)


                    ' Skips any lines until the template block opens; lines between are ignored.
                    While Not rdfile.EndOfStream
                        ch = rdfile.ReadLine.Trim

                        If ch = "MenuTemplates {" Then Exit While
                    End While

                    ' Reached either when no "MenuTemplates {" line was found or when it was the
                    ' last line; in both cases cat is left unchanged.
                    If rdfile.EndOfStream Then
                        rdfile.Close()
                        Exit Sub
                    End If

                    cat.name = libname
                    cat.read_only = read_only
                    cat.removable = removable

                    cat.Filename = libfilename
                    cat.Thumbnail = global_thumb_filename
                    ' Each file that reaches its template block replaces cat's name and
                    ' thumbnail, and adds its templates after those of the files read before.

                    Do While Not rdfile.EndOfStream
                        s = New LibTemplate
                        ch = rdfile.ReadLine.Trim
                        If ch = "}" Then
                            Exit Do
                        End If
                        s.Description = ch
                        ' "NULL" marks an entry with no description; it is shown as an empty
                        ' caption.
                        If s.Description = "NULL" Then s.Description = ""
                        s.Filename = PathUtilities.FileToAbsolutePath(apppath, rdfile.ReadLine.Trim)
                        Try
                            ' Separate Try so a file ending right after the filename line still
                            ' adds the entry, with Thumb left Nothing.
                            s.Thumb = PathUtilities.FileToAbsolutePath(apppath, rdfile.ReadLine().Trim())
                        Catch
                        End Try

                        cat.ListObjects.Add(s)

                        Try
                            ' This line after each thumbnail is either "}" or a separator that is
                            ' read and discarded; the next iteration starts with a description.
                            ch = rdfile.ReadLine.Trim

                            If (ch = "}") Then
                                Exit Do
                            End If
                        Catch ex As Exception
                            Exit Do
                        End Try

                    Loop
                End If
            End If
        Catch ex As Exception
        End Try

        rdfile.Close()

    End Sub 'LoadFile

    ''' <summary>
    ''' default.lml is loaded first so its templates head the list; the loop skips it to avoid
    ''' adding it twice.
    ''' </summary>
    Private Sub LoadLibFiles()

        LoadFile(apppath & "Lib/default.lml")

        Try
            Dim libfilename As String
            ' Errors while listing the folder (e.g. no Lib directory) are swallowed, leaving only
            ' what default.lml provided.
            For Each libfilename In Directory.GetFiles(apppath & "Lib/", "*.lml")
                If Not libfilename.ToLower().EndsWith("default.lml") Then
                    LoadFile(libfilename)
                End If
            Next
        Catch
        End Try

    End Sub 'LoadLibFiles

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        SaveWindowState()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub 'butCancel_Click

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Enter and double-click call this without the button being enabled, so an empty selection
        ' is caught here with a message.
        If (ListBox1.SelectedIndices.Count <> 1) Then
            MsgBox(m_ResMan.GetString("RES_MUST_SINGLE_SEL"), MsgBoxStyle.Exclamation, m_ResMan.GetString("RES_ERROR"))
            Return
        End If
        SaveWindowState()
        Dim libtemp As LibTemplate = CType(ListBox1.SelectedItem, LibTemplate)

        ' Only Filename and Description are copied into the result; Thumb is not carried over.
        selectedTemplate = New LibTemplate()
        selectedTemplate.Filename = libtemp.Filename
        selectedTemplate.Description = libtemp.Description

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub 'butOK_Click


    Private Sub ListBoxCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateListView()

    End Sub 'ListBoxCategories_SelectedIndexChanged


    Private Sub ListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (ListBox1.SelectedItems.Count <> 0) Then
            CheckControlContext()
        End If

    End Sub 'ListView_SelectedIndexChanged

    ''' <summary>
    ''' Escape and Enter are routed to the same handlers as the buttons so the dialog closes with
    ''' the matching DialogResult.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Escape) Then
            butCancel_Click(Nothing, Nothing)
            Return True

        Else
            If keyData = Keys.Return Then
                butOK_Click(Nothing, Nothing)
                Return True
            Else
                Return MyBase.ProcessDialogKey(keyData)
            End If
        End If

    End Function 'ProcessDialogKey


    '=====================================
    ' record and load window state 
    '=====================================
    Public Function SaveWindowState()
        ' m_loadingReg blocks saving while LoadWindowState sets Width and Height, which raise
        ' SizeChanged and would otherwise write half-restored values back.
        If Not m_kernel Is Nothing Then
            If Not m_loadingReg Then

                Dim strKeyBase As String
                m_kernel.GetRegKeyBase(strKeyBase)
                strKeyBase = strKeyBase & ("Environnement\LibMenuTemplate")
                Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey(strKeyBase, True)
                If regkey Is Nothing Then
                    regkey = Registry.CurrentUser.CreateSubKey(strKeyBase)
                    If regkey Is Nothing Then
                        Return Nothing
                    End If
                End If
                ' Storing Manual makes the next LoadWindowState place the form at the saved X and
                ' Y instead of centring it.
                regkey.SetValue("StartPosition", CType(FormStartPosition.Manual, Int32))
                regkey.SetValue("WindowState", CType(Me.WindowState, Int32))
                ' Bounds are written only in the Normal state, so maximizing or minimizing keeps
                ' the last normal size and position for the next opening.
                If (Me.WindowState = FormWindowState.Normal) Then
                    regkey.SetValue("Width", Me.Width)
                    regkey.SetValue("Height", Me.Height)
                    regkey.SetValue("X", Me.Location.X)
                    regkey.SetValue("Y", Me.Location.Y)
                End If
                regkey.Close()
            End If
        End If
    End Function 'SaveWindowState

    ''' <summary>
    ''' Reads the saved state under the kernel's registry base; when the key is new, every GetValue
    ''' falls back to its default, giving CenterParent and the designer size.
    ''' </summary>
    Public Function LoadWindowState()
        If Not m_kernel Is Nothing Then
            m_loadingReg = True
            Dim strKeyBase As String
            m_kernel.GetRegKeyBase(strKeyBase)
            strKeyBase = strKeyBase + ("Environnement\LibMenuTemplate")
            Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey(strKeyBase, True)
            If regkey Is Nothing Then
                Me.StartPosition = FormStartPosition.CenterParent
                regkey = Registry.CurrentUser.CreateSubKey(strKeyBase)
                If regkey Is Nothing Then
                    m_loadingReg = False
                    Return Nothing
                End If
            End If
            ' Registry values come back as Integer and are cast to the enum types.
            Me.StartPosition = CType(regkey.GetValue("StartPosition", FormStartPosition.CenterParent), FormStartPosition)
            Me.Width = CType(regkey.GetValue("Width", Me.Width), Int32)
            Me.Height = CType(regkey.GetValue("Height", Me.Height), Int32)
            Dim defX As Int32 = Me.Location.X
            Dim defY As Int32 = Me.Location.Y
            Me.Location = New Point(CType(regkey.GetValue("X", defX), Int32), CType(regkey.GetValue("Y", defY), Int32))
            Me.WindowState = CType(regkey.GetValue("WindowState", FormWindowState.Normal), FormWindowState)
            regkey.Close()
            ForceOnScreen(Me)
            m_loadingReg = False
        End If
    End Function 'LoadWindowState
    '=====================================
    ' End load window state 
    '=====================================

    Private Sub FormSelectMenu_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.SizeChanged
        SaveWindowState()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        butOK_Click(Nothing, Nothing)
    End Sub

    Private Sub ListBox1_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem
        e.DrawBackground()

        If e.Index < 0 Then Return

        Dim item As LibTemplate = CType(ListBox1.Items.Item(e.Index), LibTemplate)

        e.Graphics.FillRectangle(SystemBrushes.Window, New Rectangle(e.Bounds.X + 5, e.Bounds.Y + 5, 300, 100))
        If (File.Exists(item.Thumb)) Then
            Dim bmp As Bitmap = New Bitmap(item.Thumb)
            ' Vertically centres the image in a 110-pixel band: a 80-pixel-high bitmap starts 15
            ' pixels down; 81 gives 14.5, which CType rounds to even, 14.
            e.Graphics.DrawImage(bmp, New Point(e.Bounds.X + 5, CType(e.Bounds.Y + (110 - bmp.Height) / 2, Int32)))
            bmp.Dispose()
        Else
            ' Falls back to cat.Thumbnail, which holds the header thumbnail of the last library
            ' file that reached its template block, not necessarily the item's own file.
            If (File.Exists(cat.Thumbnail)) Then
                Dim bmp As Bitmap = New Bitmap(cat.Thumbnail)
                e.Graphics.DrawImage(bmp, New Point(e.Bounds.X + 5, CType(e.Bounds.Y + (110 - bmp.Height) / 2, Int32)))
                bmp.Dispose()
            End If
        End If
        ' White text on a selected row contrasts with the selection background drawn by
        ' DrawBackground; other rows use black.
        If ((e.State And DrawItemState.Selected) <> 0) Then
            e.Graphics.DrawString(item.Description, ListBox1.Font, Brushes.White, e.Bounds.X + 325, e.Bounds.Y + 40)
        Else
            e.Graphics.DrawString(item.Description, ListBox1.Font, Brushes.Black, e.Bounds.X + 325, e.Bounds.Y + 40)
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Rechecks OK only while something is selected; with no selection the button's state is
        ' left as it was.
        If (ListBox1.SelectedItems.Count <> 0) Then
            CheckControlContext()
        End If
    End Sub
End Class 'FormSelectMenu
