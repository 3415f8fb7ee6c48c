' A user control that edits one item sub-style in three panels: font, background (a color, three
' back images with optional masks) and border. Init must run first: it stores the kernel, the
' style being edited and an optional reference style, loads each back-image slot's masks into its
' own mask dialog, then fills the controls and sets which parts are enabled. When the "use normal"
' checkboxes are shown and checked, a panel displays the reference style's values, and committing
' that panel only sets the style's matching use flag to False. CommitControlValues writes the
' three panels back into the edited style, font first, then background, then border. Installed
' font family names are cached in a collection shared by every instance.
Imports LMHypMenuSystemWRP11
Imports LMHypKernelWrp11
Imports LMWebCreatorKernelRes11

Public Class UCItemStyle

#Region "FONT DECLARATION"
    ''' <summary>
    ''' Reading treats only an exact weight of 700 as bold, so a weight of 800 shows Bold unchecked;
    ''' writing stores 700 or 0.
    ''' </summary>
    Private Const FW_BOLD = 700

    <System.Runtime.InteropServices.StructLayoutAttribute(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Auto)> _
Public Structure LOGFONT
        Dim lfHeight As Integer
        Dim lfWidth As Integer
        Dim lfEscapement As Integer
        Dim lfOrientation As Integer
        Dim lfWeight As Integer
        Dim lfItalic As Byte
        Dim lfUnderline As Byte
        Dim lfStrikeOut As Byte
        Dim lfCharSet As Byte
        Dim lfOutPrecision As Byte
        Dim lfClipPrecision As Byte
        Dim lfQuality As Byte
        Dim lfPitchAndFamily As Byte
        ''' <summary>
        ''' When marshalled, the face name fits a fixed 32-character buffer that includes the
        ''' terminator.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=32)> _
        Dim lfFaceName As String   'length:LF_FACESIZE
    End Structure

#End Region

#Region "VARIABLE DECLARATION"
    Private m_kernel As CLMKernel
    ''' <summary>
    ''' m_style is the style being edited; m_styleRef only supplies the values shown while an
    ''' override checkbox is checked, and may be Nothing.
    ''' </summary>
    Private m_style, m_styleRef As CLMItemSubStyle
    Private OpenFile As New ClassOpenFile
    ''' <summary>
    ''' Shared, so the installed fonts are listed once and reused by every later instance.
    ''' </summary>
    Private Shared s_fonts As New Collection

    ''' <summary>
    ''' One mask dialog per back-image slot: frmBack for slot 0, frmBackStart for slot 1, frmBackEnd
    ''' for slot 2. They live as long as the control, so edited masks persist until ClearMasks.
    ''' </summary>
    Dim frmBack As New FormMaskAdmin
    Dim frmBackStart As New FormMaskAdmin
    Dim frmBackEnd As New FormMaskAdmin
#End Region


    ' METHODES PUBLIQUES
    Public Sub New()

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        panCheckNormalFont.Height = 0
        ' Zero height hides the override checkbox rows until ShowUseNormalCheck is set True.
        panCheckNormalLook.Height = 0
        panCheckNormalBorder.Height = 0

        Panel25.Visible = True
        Panel18.Visible = True
        Panel4.Visible = True

        ' if fonts dont initialized yet, get system fonts here
        If s_fonts.Count = 0 Then

            Dim Family As System.Drawing.FontFamily
            Dim InstalledFontCollection As New System.Drawing.Text.InstalledFontCollection()

            ' Get the array of FontFamily objects.
            Dim FamilyArray() As System.Drawing.FontFamily = InstalledFontCollection.Families()

            For Each Family In FamilyArray
                s_fonts.Add(Family.Name)
            Next Family

        End If

        'Loop thru the system fonts, adding the name of each font
        cboFontFace.SuspendLayout()
        Dim font As String
        ' Each instance fills its own combo from the shared cache.
        For Each font In s_fonts
            cboFontFace.Items.Add(font)
        Next
        cboFontFace.ResumeLayout()
    End Sub
    ' Proprietes de definition de font, d'apparance et bord
    Public Property ShowUseNormalCheck() As Boolean
        Get
            Return Me.panCheckNormalFont.Height > 0
        End Get
        Set(ByVal Value As Boolean)
            ' The getter reads the font row's height, so all three rows must get the same height:
            ' 20 when shown, 0 when hidden. The panel enabling set here is redone by
            ' CheckControlContext, which follows the checkbox states instead.
            Dim newHeight As Integer = 0
            If Value Then newHeight = 20
            Me.panCheckNormalFont.Height = newHeight
            Me.panCheckNormalLook.Height = newHeight
            Me.panCheckNormalBorder.Height = newHeight
            panCheckNormalFont.Enabled = Value
            panCheckNormalLook.Enabled = Value
            panCheckNormalBorder.Enabled = Value

            panFont.Enabled = Not Value
            panAppearance.Enabled = Not Value
            panBorder.Enabled = Not Value
        End Set
    End Property
    ''' <summary>
    ''' One text is applied to all three checkboxes; the getter reads only the font one.
    ''' </summary>
    <System.ComponentModel.Localizable(True)> _
    Public Property UseNormalCheckText() As String
        Get
            Return chkFontOverride.Text
        End Get
        Set(ByVal Value As String)
            Me.chkFontOverride.Text = Value
            Me.chkAppearanceOverride.Text = Value
            Me.chkBorderOverride.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' style must not be Nothing; styleref may be. ShowUseNormalCheck should already be set,
    ''' because FillControlValues checks the override boxes only while it is True.
    ''' </summary>
    Public Sub Init(ByVal k As CLMKernel, ByVal style As CLMItemSubStyle, ByVal styleref As CLMItemSubStyle)

        m_kernel = k
        OpenFile.m_kernel = k
        m_style = style
        m_styleRef = styleref

        UCLibFontColor.Init(k)
        UCLibColorBorder.Init(k)
        UCLibColorBackground.Init(k)
        UcLibColorCombo1.Init(k)
        UcLibColorCombo2.Init(k)
        UcLibColorCombo3.Init(k)

        ' create masks forms
        frmBack.Init(m_kernel)
        frmBackStart.Init(m_kernel)
        frmBackEnd.Init(m_kernel)

        frmBack.Source = m_style.GetBackImage(0)
        frmBackStart.Source = m_style.GetBackImage(1)
        frmBackEnd.Source = m_style.GetBackImage(2)

        ' fill masks
        Dim n, iIndex As Integer
        ' GetNMasks returns the slot's count in n. The loop runs zero times when n is 0, and n is
        ' reused for each slot.
        m_style.GetNMasks(0, n)
        For iIndex = 0 To n - 1
            Dim maskPath, maskName As String
            m_style.GetMask(0, iIndex, maskPath, maskName)
            frmBack.PushMask(maskName, maskPath)
        Next

        m_style.GetNMasks(1, n)
        For iIndex = 0 To n - 1
            Dim maskPath, maskName As String
            m_style.GetMask(1, iIndex, maskPath, maskName)
            frmBackStart.PushMask(maskName, maskPath)
        Next

        m_style.GetNMasks(2, n)
        For iIndex = 0 To n - 1
            Dim maskPath, maskName As String
            m_style.GetMask(2, iIndex, maskPath, maskName)
            frmBackEnd.PushMask(maskName, maskPath)
        Next

        ' Values are filled before CheckControlContext, which reads the text boxes and the mask
        ' counts.
        FillControlValues()
        CheckControlContext()
    End Sub
    ''' <summary>
    ''' The order matters if a panel throws: a non-numeric font size or border width raises an
    ''' InvalidCastException after the earlier panels have already been written.
    ''' </summary>
    Public Sub CommitControlValues()
        CommitFontPanelValues()
        CommitBackgroundPanelValues()
        CommitBorderPanelValues()
    End Sub

    ' HANDLERS
    Private Sub butBackOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackOpen.Click
        Dim t As String
        ' An empty result means no file was chosen. A new image clears that slot's masks, and
        ' CheckControlContext then recomputes the color combos and Panel28.
        t = OpenFile.GetImageFile(Me, txtBmpBack.Text, True)
        If t <> "" Then
            txtBmpBack.Text = t
            frmBack.ClearMasks()
            CheckControlContext()
        End If
    End Sub
    Private Sub butBackFirstOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackFirstOpen.Click
        Dim t As String
        t = OpenFile.GetImageFile(Me, txtBmpFirst.Text, True)
        If t <> "" Then
            txtBmpFirst.Text = t
            frmBackStart.ClearMasks()
            CheckControlContext()
        End If
    End Sub
    Private Sub butBackLastOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackLastOpen.Click
        Dim t As String
        t = OpenFile.GetImageFile(Me, txtBmpLast.Text, True)
        If t <> "" Then
            txtBmpLast.Text = t
            frmBackEnd.ClearMasks()
            CheckControlContext()
        End If
    End Sub
    ''' <summary>
    ''' Clears all three slots. The first and last delete buttons below clear only their own slot
    ''' and skip CheckControlContext, so combo visibility waits for the next refresh.
    ''' </summary>
    Private Sub butBackDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackDelete.Click
        txtBmpBack.Text = ""
        txtBmpFirst.Text = ""
        txtBmpLast.Text = ""
        frmBack.ClearMasks()
        frmBackStart.ClearMasks()
        frmBackEnd.ClearMasks()
        CheckControlContext()
    End Sub
    Private Sub butBackFirstDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackFirstDelete.Click
        txtBmpFirst.Text = ""
        frmBackStart.ClearMasks()
    End Sub
    Private Sub butBackLastDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackLastDelete.Click
        txtBmpLast.Text = ""
        frmBackEnd.ClearMasks()
    End Sub


    Private Sub butBackMask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackMask.Click

        ' Whatever the dialog result, the context is refreshed. On OK the path text is replaced by
        ' the placeholder, which the commit code recognises.
        frmBack.ShowDialog()
        If frmBack.DialogResult = System.Windows.Forms.DialogResult.OK Then
            txtBmpBack.Text = "(Composite Mask)"
        End If
        CheckControlContext()
    End Sub
    Private Sub butBackFirstMask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackFirstMask.Click

        frmBackStart.ShowDialog()
        If frmBackStart.DialogResult = System.Windows.Forms.DialogResult.OK Then
            txtBmpFirst.Text = "(Composite Mask)"
        End If
        CheckControlContext()
    End Sub
    Private Sub butBackLastMask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBackLastMask.Click
        frmBackEnd.ShowDialog()
        If frmBackEnd.DialogResult = System.Windows.Forms.DialogResult.OK Then
            txtBmpLast.Text = "(Composite Mask)"
        End If
        CheckControlContext()
    End Sub


#Region "FILL CONTROL VALUES"


    Private Sub FillControlValues()
        ' VB's And evaluates both sides. Changing Checked here raises CheckedChanged, so the
        ' handlers may fill a panel and run CheckControlContext before the fill calls below repeat
        ' the work.
        chkFontOverride.Checked = Not m_style.useFont And ShowUseNormalCheck
        chkAppearanceOverride.Checked = Not m_style.useBack And ShowUseNormalCheck
        chkBorderOverride.Checked = Not m_style.useBorder And ShowUseNormalCheck

        FillFontPanelValues()
        FillBackgroundPanelValues()
        FillBorderPanelValues()
    End Sub

    Private Sub FillFontPanelValues()
        Dim s As CLMItemSubStyle
        s = m_style
        ' Shows the reference style's font only when overriding and a reference exists; otherwise
        ' it shows the edited style's own font.
        If chkFontOverride.Checked And (Not m_styleRef Is Nothing) Then s = m_styleRef

        Dim lffont As New LOGFONT

        s.GetFont( _
           lffont.lfHeight, _
           lffont.lfWidth, _
           lffont.lfEscapement, _
           lffont.lfOrientation, _
           lffont.lfWeight, _
           lffont.lfItalic, _
           lffont.lfUnderline, _
           lffont.lfStrikeOut, _
           lffont.lfCharSet, _
           lffont.lfOutPrecision, _
           lffont.lfClipPrecision, _
           lffont.lfQuality, _
           lffont.lfPitchAndFamily, _
           lffont.lfFaceName _
           )

        cboFontFace.Text = lffont.lfFaceName
        Dim nLogPixY As Integer

        ' Graphics.FromHwnd(IntPtr.Zero) gives a screen surface for its vertical DPI, disposed by
        ' Using.
        Using screenGraphics As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            nLogPixY = screenGraphics.DpiY
        End Using
        ' A negative lfHeight is the character height in pixels, so points = -lfHeight*72/DPI. For
        ' example, -16 at 96 DPI shows 12, and -15 shows 11.25.
        cboFontSize.Text = (-lffont.lfHeight * 72) / nLogPixY

        chkBold.Checked = (lffont.lfWeight = FW_BOLD)
        chkItalic.Checked = (lffont.lfItalic <> 0)
        chkUnderline.Checked = (lffont.lfUnderline <> 0)

        ' Each control is loaded from the same chosen style s.
        tpPosition.Position = s.alignment

        UCLibFontColor.Couleur = s.textColor

    End Sub

    Private Sub FillBackgroundPanelValues()

        Dim s As CLMItemSubStyle
        s = m_style
        If chkAppearanceOverride.Checked And (Not m_styleRef Is Nothing) Then s = m_styleRef

        ' Paths are shown first, then any slot with at least one mask (a nonzero n is True) shows
        ' the placeholder instead.
        UCLibColorBackground.Couleur = s.backColor
        txtBmpBack.Text() = s.GetBackImage(0)
        txtBmpFirst.Text() = s.GetBackImage(1)
        txtBmpLast.Text() = s.GetBackImage(2)

        Dim n As Integer

        s.GetNMasks(0, n)
        If n Then txtBmpBack.Text = "(Composite Mask)"

        s.GetNMasks(1, n)
        If n Then txtBmpFirst.Text = "(Composite Mask)"

        s.GetNMasks(2, n)
        If n Then txtBmpLast.Text = "(Composite Mask)"

    End Sub
    Private Sub CheckControlContext()
        Dim s As CLMItemSubStyle
        s = m_style
        If chkFontOverride.Checked And (Not m_styleRef Is Nothing) Then s = m_styleRef

        ' alignez les masks
        Dim n As Integer
        ' n is the largest mask count of the three slots. Counts 1, 3, 0 give n = 3, so both
        ' combos show; counts 1, 0, 0 show only the first.
        n = frmBack.GetMaskCount()
        If frmBackStart.GetMaskCount() > n Then n = frmBackStart.GetMaskCount()
        If frmBackEnd.GetMaskCount() > n Then n = frmBackEnd.GetMaskCount()

        If n Then
            UcLibColorCombo1.Visible = n > 0
            UcLibColorCombo2.Visible = n > 1
        Else
            UcLibColorCombo1.Visible = False
            UcLibColorCombo2.Visible = False
        End If

        ' The background-image options are usable only when a main back image is set and the
        ' appearance is either not overridden or the checkboxes are hidden.
        If txtBmpBack.Text <> "" And (Not chkAppearanceOverride.Checked Or Not ShowUseNormalCheck) Then
            Panel28.Enabled = True
        Else
            Panel28.Enabled = False
        End If

        ' Panel26 is always disabled and collapsed.
        Panel26.Enabled = False
        Panel26.Height = 0

        ' Each editing panel is enabled exactly when its override checkbox is unchecked.
        If chkFontOverride.Checked Then
            panFont.Enabled = False
        Else
            panFont.Enabled = True
        End If

        If chkAppearanceOverride.Checked Then
            panAppearance.Enabled = False
        Else
            panAppearance.Enabled = True
        End If

        If chkBorderOverride.Checked Then
            panBorder.Enabled = False
        Else
            panBorder.Enabled = True
        End If

    End Sub
    Private Sub FillBorderPanelValues()

        Dim s As CLMItemSubStyle
        s = m_style
        If chkBorderOverride.Checked And (Not m_styleRef Is Nothing) Then s = m_styleRef

        UCLibColorBorder.Couleur = s.borderColor
        ' The integer width is implicitly converted to text.
        txtBorderWidth.Text() = s.borderWidth

    End Sub
#End Region

#Region "COMMIT VALUES"
    Private Sub CommitFontPanelValues()
        ' The use flag is written even when the values are skipped below.
        If chkFontOverride.Checked And ShowUseNormalCheck Then
            m_style.useFont = False
        Else
            m_style.useFont = True
        End If

        Dim s As CLMItemSubStyle ' sene quell item style remplir la valeur
        s = m_style
        If chkFontOverride.Checked And ShowUseNormalCheck Then Exit Sub ' si override true, pas les valeurs dans le style


        Dim lffont As New LOGFONT

        ' The current font is read first so that fields the panel does not edit (width,
        ' escapement, charset, precision, quality, pitch) are kept. FillLogfontStruct then
        ' overwrites only size, weight, italic, underline and face.
        s.GetFont( _
           lffont.lfHeight, _
           lffont.lfWidth, _
           lffont.lfEscapement, _
           lffont.lfOrientation, _
           lffont.lfWeight, _
           lffont.lfItalic, _
           lffont.lfUnderline, _
           lffont.lfStrikeOut, _
           lffont.lfCharSet, _
           lffont.lfOutPrecision, _
           lffont.lfClipPrecision, _
           lffont.lfQuality, _
           lffont.lfPitchAndFamily, _
           lffont.lfFaceName _
           )

        FillLogfontStruct(lffont)

        s.SetFont( _
         lffont.lfHeight, _
         lffont.lfWidth, _
         lffont.lfEscapement, _
         lffont.lfOrientation, _
         lffont.lfWeight, _
         lffont.lfItalic, _
         lffont.lfUnderline, _
         lffont.lfStrikeOut, _
         lffont.lfCharSet, _
         lffont.lfOutPrecision, _
         lffont.lfClipPrecision, _
         lffont.lfQuality, _
         lffont.lfPitchAndFamily, _
         lffont.lfFaceName _
         )

        ' Alignment and text color are written after the font, and only when not overriding.
        s.alignment = tpPosition.Position
        s.textColor = UCLibFontColor.Couleur

    End Sub
    Private Sub CommitBackgroundPanelValues()
        If chkAppearanceOverride.Checked And ShowUseNormalCheck Then
            m_style.useBack = False
        Else
            m_style.useBack = True
        End If

        Dim s As CLMItemSubStyle ' sene quell item style remplir la valeur
        s = m_style
        If chkAppearanceOverride.Checked And ShowUseNormalCheck Then Exit Sub ' si override true, pas les valeurs dans le style



        ' Returning early above leaves the style's back color, images and masks untouched.
        s.backColor = UCLibColorBackground.Couleur

        ' Plain paths are written first. Any slot with masks, or showing the "(Composite Mask)"
        ' label, is then overwritten with the mask form's Source, so the label is never stored.
        s.SetBackImage(0, txtBmpBack.Text)
        s.SetBackImage(1, txtBmpFirst.Text)
        s.SetBackImage(2, txtBmpLast.Text)

        If frmBack.GetMaskCount > 0 Or txtBmpBack.Text = "(Composite Mask)" Then
            s.SetBackImage(0, frmBack.Source)
        End If

        If frmBackStart.GetMaskCount > 0 Or txtBmpFirst.Text = "(Composite Mask)" Then
            s.SetBackImage(1, frmBackStart.Source)
        End If

        If frmBackEnd.GetMaskCount > 0 Or txtBmpLast.Text = "(Composite Mask)" Then
            s.SetBackImage(2, frmBackEnd.Source)
        End If

        ' Each slot's mask list in the style is replaced by the dialog's list; clearing first
        ' keeps masks from being added twice.
        s.ClearMasks(0)
        s.ClearMasks(1)
        s.ClearMasks(2)

        ' push thru masks
        Dim iIndex As Integer
        ' GetMask fills both strings for each index; they are reused across the three loops.
        Dim maskPath, maskName As String

        For iIndex = 0 To frmBack.GetMaskCount() - 1
            frmBack.GetMask(iIndex, maskPath, maskName)
            s.AddMask(0, maskName, maskPath)
        Next

        For iIndex = 0 To frmBackStart.GetMaskCount() - 1
            frmBackStart.GetMask(iIndex, maskPath, maskName)
            s.AddMask(1, maskName, maskPath)
        Next

        For iIndex = 0 To frmBackEnd.GetMaskCount() - 1
            frmBackEnd.GetMask(iIndex, maskPath, maskName)
            s.AddMask(2, maskName, maskPath)
        Next

    End Sub
    Private Sub CommitBorderPanelValues()
        If chkBorderOverride.Checked And ShowUseNormalCheck Then
            m_style.useBorder = False
        Else
            m_style.useBorder = True
        End If

        Dim s As CLMItemSubStyle ' sene quell item style remplir la valeur
        s = m_style
        If chkBorderOverride.Checked And ShowUseNormalCheck Then Exit Sub ' si override true, pas les valeurs dans le style

        s.borderColor = UCLibColorBorder.Couleur
        ' CInt on the text throws InvalidCastException for empty or non-numeric input, and rounds
        ' decimals to even ("2.5" becomes 2).
        s.borderWidth = CInt(txtBorderWidth.Text())

    End Sub
#End Region


    Private Sub chkFontOverride_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFontOverride.CheckedChanged
        ' Refills only when the box is checked. Unchecking keeps the values on screen, which
        ' become editable and are what commit stores.
        If chkFontOverride.Checked = True Then FillFontPanelValues()
        CheckControlContext()
    End Sub

    Private Sub chkAppearanceOverride_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppearanceOverride.CheckedChanged
        ' Refills the background panel from the reference style when checked, then refreshes the
        ' enabling.
        If chkAppearanceOverride.Checked = True Then FillBackgroundPanelValues()
        CheckControlContext()
    End Sub

    Private Sub chkBorderOverride_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBorderOverride.CheckedChanged
        ' Refills the border panel from the reference style when checked, then refreshes the
        ' enabling.
        If chkBorderOverride.Checked = True Then FillBorderPanelValues()
        CheckControlContext()
    End Sub

    ''' <summary>
    ''' Writes only height, weight, italic, underline and face name; every other field keeps the
    ''' value passed in.
    ''' </summary>
    Public Sub FillLogfontStruct(ByRef lf As LOGFONT)
        Dim nLogPixY As Integer

        Using screenGraphics As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            nLogPixY = screenGraphics.DpiY
        End Using
        ' This inverts the reading formula: 12 pt at 96 DPI gives -16, and 10.5 gives -14. A
        ' non-numeric or empty size makes CDbl throw.
        lf.lfHeight = -CDbl(cboFontSize.Text) * nLogPixY / 72

        If (chkBold.Checked) Then
            lf.lfWeight = FW_BOLD
        Else
            lf.lfWeight = 0
        End If

        If (chkItalic.Checked) Then
            lf.lfItalic = 1
        Else
            lf.lfItalic = 0
        End If

        If (chkUnderline.Checked) Then
            lf.lfUnderline = 1
        Else
            lf.lfUnderline = 0
        End If

        ' The face is whatever text is in the combo, so a typed name need not be an installed
        ' font.
        lf.lfFaceName = cboFontFace.Text

    End Sub


End Class
