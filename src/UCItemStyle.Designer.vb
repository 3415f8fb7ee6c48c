<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCItemStyle
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing Then frmBack.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCItemStyle))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.panBorder = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBorderWidth = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.UCLibColorBorder = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.panCheckNormalBorder = New System.Windows.Forms.Panel()
        Me.chkBorderOverride = New System.Windows.Forms.CheckBox()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LmShadowLine1 = New LMUtilRes11.LMShadowLine()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtBmpFirst = New LMUtilRes11.LMPathBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.butBackFirstOpen = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.butBackFirstDelete = New System.Windows.Forms.Button()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.butBackFirstMask = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtBmpLast = New LMUtilRes11.LMPathBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.butBackLastOpen = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.butBackLastDelete = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.butBackLastMask = New System.Windows.Forms.Button()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.UcLibColorCombo3 = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.UcLibColorCombo2 = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.UcLibColorCombo1 = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.panAppearance = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.txtBmpBack = New LMUtilRes11.LMPathBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.butBackOpen = New System.Windows.Forms.Button()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.butBackDelete = New System.Windows.Forms.Button()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.butBackMask = New System.Windows.Forms.Button()
        Me.UCLibColorBackground = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.panCheckNormalLook = New System.Windows.Forms.Panel()
        Me.chkAppearanceOverride = New System.Windows.Forms.CheckBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LmShadowLine9 = New LMUtilRes11.LMShadowLine()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.panFont = New System.Windows.Forms.Panel()
        Me.cboFontFace = New System.Windows.Forms.ComboBox()
        Me.cboFontSize = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.chkItalic = New System.Windows.Forms.CheckBox()
        Me.chkUnderline = New System.Windows.Forms.CheckBox()
        Me.chkBold = New System.Windows.Forms.CheckBox()
        Me.tpPosition = New LMUtilRes11.LMTextPos()
        Me.UCLibFontColor = New LMWebCreatorKernelRes11.UCLibColorCombo()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.panCheckNormalFont = New System.Windows.Forms.Panel()
        Me.chkFontOverride = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.LmShadowLine17 = New LMUtilRes11.LMShadowLine()
        Me.ImageUtilList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.panBorder.SuspendLayout()
        Me.panCheckNormalBorder.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.panAppearance.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.panCheckNormalLook.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.panFont.SuspendLayout()
        Me.panCheckNormalFont.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.panCheckNormalBorder)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel28)
        Me.Panel1.Controls.Add(Me.Panel26)
        Me.Panel1.Controls.Add(Me.Panel20)
        Me.Panel1.Controls.Add(Me.panCheckNormalLook)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.panCheckNormalFont)
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'Panel9
        '
        Me.Panel9.AccessibleDescription = Nothing
        Me.Panel9.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.BackgroundImage = Nothing
        Me.Panel9.Controls.Add(Me.panBorder)
        Me.Panel9.Controls.Add(Me.Panel13)
        Me.Panel9.Font = Nothing
        Me.Panel9.Name = "Panel9"
        '
        'panBorder
        '
        Me.panBorder.AccessibleDescription = Nothing
        Me.panBorder.AccessibleName = Nothing
        resources.ApplyResources(Me.panBorder, "panBorder")
        Me.panBorder.BackgroundImage = Nothing
        Me.panBorder.Controls.Add(Me.Label19)
        Me.panBorder.Controls.Add(Me.txtBorderWidth)
        Me.panBorder.Controls.Add(Me.Label25)
        Me.panBorder.Controls.Add(Me.UCLibColorBorder)
        Me.panBorder.Font = Nothing
        Me.panBorder.Name = "panBorder"
        '
        'Label19
        '
        Me.Label19.AccessibleDescription = Nothing
        Me.Label19.AccessibleName = Nothing
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Font = Nothing
        Me.Label19.Name = "Label19"
        '
        'txtBorderWidth
        '
        Me.txtBorderWidth.AccessibleDescription = Nothing
        Me.txtBorderWidth.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBorderWidth, "txtBorderWidth")
        Me.txtBorderWidth.BackgroundImage = Nothing
        Me.txtBorderWidth.Font = Nothing
        Me.txtBorderWidth.Name = "txtBorderWidth"
        '
        'Label25
        '
        Me.Label25.AccessibleDescription = Nothing
        Me.Label25.AccessibleName = Nothing
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Font = Nothing
        Me.Label25.Name = "Label25"
        '
        'UCLibColorBorder
        '
        Me.UCLibColorBorder.AccessibleDescription = Nothing
        Me.UCLibColorBorder.AccessibleName = Nothing
        resources.ApplyResources(Me.UCLibColorBorder, "UCLibColorBorder")
        Me.UCLibColorBorder.BackgroundImage = Nothing
        Me.UCLibColorBorder.CheckBoxTrans = True
        Me.UCLibColorBorder.ComboOffsetX = 70
        Me.UCLibColorBorder.Couleur = "GlobalColor1"
        Me.UCLibColorBorder.HideTrans = True
        Me.UCLibColorBorder.LabelOffsetX = 0
        Me.UCLibColorBorder.MaximumSize = New System.Drawing.Size(1000, 22)
        Me.UCLibColorBorder.MinimumSize = New System.Drawing.Size(20, 22)
        Me.UCLibColorBorder.Name = "UCLibColorBorder"
        Me.UCLibColorBorder.NoPalette = True
        '
        'Panel13
        '
        Me.Panel13.AccessibleDescription = Nothing
        Me.Panel13.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.BackgroundImage = Nothing
        Me.Panel13.Font = Nothing
        Me.Panel13.Name = "Panel13"
        '
        'panCheckNormalBorder
        '
        Me.panCheckNormalBorder.AccessibleDescription = Nothing
        Me.panCheckNormalBorder.AccessibleName = Nothing
        resources.ApplyResources(Me.panCheckNormalBorder, "panCheckNormalBorder")
        Me.panCheckNormalBorder.BackgroundImage = Nothing
        Me.panCheckNormalBorder.Controls.Add(Me.chkBorderOverride)
        Me.panCheckNormalBorder.Controls.Add(Me.Panel23)
        Me.panCheckNormalBorder.Font = Nothing
        Me.panCheckNormalBorder.Name = "panCheckNormalBorder"
        '
        'chkBorderOverride
        '
        Me.chkBorderOverride.AccessibleDescription = Nothing
        Me.chkBorderOverride.AccessibleName = Nothing
        resources.ApplyResources(Me.chkBorderOverride, "chkBorderOverride")
        Me.chkBorderOverride.BackgroundImage = Nothing
        Me.chkBorderOverride.Font = Nothing
        Me.chkBorderOverride.Name = "chkBorderOverride"
        Me.chkBorderOverride.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.AccessibleDescription = Nothing
        Me.Panel23.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel23, "Panel23")
        Me.Panel23.BackgroundImage = Nothing
        Me.Panel23.Font = Nothing
        Me.Panel23.Name = "Panel23"
        '
        'Panel8
        '
        Me.Panel8.AccessibleDescription = Nothing
        Me.Panel8.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.BackgroundImage = Nothing
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.LmShadowLine1)
        Me.Panel8.Font = Nothing
        Me.Panel8.Name = "Panel8"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'LmShadowLine1
        '
        Me.LmShadowLine1.AccessibleDescription = Nothing
        Me.LmShadowLine1.AccessibleName = Nothing
        resources.ApplyResources(Me.LmShadowLine1, "LmShadowLine1")
        Me.LmShadowLine1.BackgroundImage = Nothing
        Me.LmShadowLine1.Font = Nothing
        Me.LmShadowLine1.Name = "LmShadowLine1"
        Me.LmShadowLine1.TabStop = False
        '
        'Panel28
        '
        Me.Panel28.AccessibleDescription = Nothing
        Me.Panel28.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel28, "Panel28")
        Me.Panel28.BackgroundImage = Nothing
        Me.Panel28.Controls.Add(Me.Panel10)
        Me.Panel28.Controls.Add(Me.Panel29)
        Me.Panel28.Controls.Add(Me.Label3)
        Me.Panel28.Controls.Add(Me.Label4)
        Me.Panel28.Controls.Add(Me.Panel2)
        Me.Panel28.Font = Nothing
        Me.Panel28.Name = "Panel28"
        '
        'Panel10
        '
        Me.Panel10.AccessibleDescription = Nothing
        Me.Panel10.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.BackgroundImage = Nothing
        Me.Panel10.Controls.Add(Me.txtBmpFirst)
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Controls.Add(Me.Panel16)
        Me.Panel10.Controls.Add(Me.Panel18)
        Me.Panel10.Font = Nothing
        Me.Panel10.Name = "Panel10"
        '
        'txtBmpFirst
        '
        Me.txtBmpFirst.AccessibleDescription = Nothing
        Me.txtBmpFirst.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBmpFirst, "txtBmpFirst")
        Me.txtBmpFirst.BackgroundImage = Nothing
        Me.txtBmpFirst.Font = Nothing
        Me.txtBmpFirst.Name = "txtBmpFirst"
        '
        'Panel12
        '
        Me.Panel12.AccessibleDescription = Nothing
        Me.Panel12.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.BackgroundImage = Nothing
        Me.Panel12.Controls.Add(Me.butBackFirstOpen)
        Me.Panel12.Font = Nothing
        Me.Panel12.Name = "Panel12"
        '
        'butBackFirstOpen
        '
        Me.butBackFirstOpen.AccessibleDescription = Nothing
        Me.butBackFirstOpen.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackFirstOpen, "butBackFirstOpen")
        Me.butBackFirstOpen.BackgroundImage = Nothing
        Me.butBackFirstOpen.Font = Nothing
        Me.butBackFirstOpen.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackFirstOpen.ImageList = Me.ImageList1
        Me.butBackFirstOpen.Name = "butBackFirstOpen"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'Panel16
        '
        Me.Panel16.AccessibleDescription = Nothing
        Me.Panel16.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.BackgroundImage = Nothing
        Me.Panel16.Controls.Add(Me.butBackFirstDelete)
        Me.Panel16.Font = Nothing
        Me.Panel16.Name = "Panel16"
        '
        'butBackFirstDelete
        '
        Me.butBackFirstDelete.AccessibleDescription = Nothing
        Me.butBackFirstDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackFirstDelete, "butBackFirstDelete")
        Me.butBackFirstDelete.BackgroundImage = Nothing
        Me.butBackFirstDelete.Font = Nothing
        Me.butBackFirstDelete.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackFirstDelete.ImageList = Me.ImageList1
        Me.butBackFirstDelete.Name = "butBackFirstDelete"
        '
        'Panel18
        '
        Me.Panel18.AccessibleDescription = Nothing
        Me.Panel18.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel18, "Panel18")
        Me.Panel18.BackgroundImage = Nothing
        Me.Panel18.Controls.Add(Me.butBackFirstMask)
        Me.Panel18.Font = Nothing
        Me.Panel18.Name = "Panel18"
        '
        'butBackFirstMask
        '
        Me.butBackFirstMask.AccessibleDescription = Nothing
        Me.butBackFirstMask.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackFirstMask, "butBackFirstMask")
        Me.butBackFirstMask.BackgroundImage = Nothing
        Me.butBackFirstMask.Font = Nothing
        Me.butBackFirstMask.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackFirstMask.ImageList = Me.ImageList2
        Me.butBackFirstMask.Name = "butBackFirstMask"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        '
        'Panel29
        '
        Me.Panel29.AccessibleDescription = Nothing
        Me.Panel29.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel29, "Panel29")
        Me.Panel29.BackgroundImage = Nothing
        Me.Panel29.Font = Nothing
        Me.Panel29.Name = "Panel29"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'Panel2
        '
        Me.Panel2.AccessibleDescription = Nothing
        Me.Panel2.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackgroundImage = Nothing
        Me.Panel2.Controls.Add(Me.txtBmpLast)
        Me.Panel2.Controls.Add(Me.Panel7)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Font = Nothing
        Me.Panel2.Name = "Panel2"
        '
        'txtBmpLast
        '
        Me.txtBmpLast.AccessibleDescription = Nothing
        Me.txtBmpLast.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBmpLast, "txtBmpLast")
        Me.txtBmpLast.BackgroundImage = Nothing
        Me.txtBmpLast.Font = Nothing
        Me.txtBmpLast.Name = "txtBmpLast"
        '
        'Panel7
        '
        Me.Panel7.AccessibleDescription = Nothing
        Me.Panel7.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BackgroundImage = Nothing
        Me.Panel7.Controls.Add(Me.butBackLastOpen)
        Me.Panel7.Font = Nothing
        Me.Panel7.Name = "Panel7"
        '
        'butBackLastOpen
        '
        Me.butBackLastOpen.AccessibleDescription = Nothing
        Me.butBackLastOpen.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackLastOpen, "butBackLastOpen")
        Me.butBackLastOpen.BackgroundImage = Nothing
        Me.butBackLastOpen.Font = Nothing
        Me.butBackLastOpen.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackLastOpen.ImageList = Me.ImageList1
        Me.butBackLastOpen.Name = "butBackLastOpen"
        '
        'Panel5
        '
        Me.Panel5.AccessibleDescription = Nothing
        Me.Panel5.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BackgroundImage = Nothing
        Me.Panel5.Controls.Add(Me.butBackLastDelete)
        Me.Panel5.Font = Nothing
        Me.Panel5.Name = "Panel5"
        '
        'butBackLastDelete
        '
        Me.butBackLastDelete.AccessibleDescription = Nothing
        Me.butBackLastDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackLastDelete, "butBackLastDelete")
        Me.butBackLastDelete.BackgroundImage = Nothing
        Me.butBackLastDelete.Font = Nothing
        Me.butBackLastDelete.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackLastDelete.ImageList = Me.ImageList1
        Me.butBackLastDelete.Name = "butBackLastDelete"
        '
        'Panel4
        '
        Me.Panel4.AccessibleDescription = Nothing
        Me.Panel4.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackgroundImage = Nothing
        Me.Panel4.Controls.Add(Me.butBackLastMask)
        Me.Panel4.Font = Nothing
        Me.Panel4.Name = "Panel4"
        '
        'butBackLastMask
        '
        Me.butBackLastMask.AccessibleDescription = Nothing
        Me.butBackLastMask.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackLastMask, "butBackLastMask")
        Me.butBackLastMask.BackgroundImage = Nothing
        Me.butBackLastMask.Font = Nothing
        Me.butBackLastMask.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackLastMask.ImageList = Me.ImageList2
        Me.butBackLastMask.Name = "butBackLastMask"
        '
        'Panel26
        '
        Me.Panel26.AccessibleDescription = Nothing
        Me.Panel26.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel26, "Panel26")
        Me.Panel26.BackgroundImage = Nothing
        Me.Panel26.Controls.Add(Me.UcLibColorCombo3)
        Me.Panel26.Controls.Add(Me.Panel27)
        Me.Panel26.Controls.Add(Me.UcLibColorCombo2)
        Me.Panel26.Controls.Add(Me.UcLibColorCombo1)
        Me.Panel26.Font = Nothing
        Me.Panel26.Name = "Panel26"
        '
        'UcLibColorCombo3
        '
        Me.UcLibColorCombo3.AccessibleDescription = Nothing
        Me.UcLibColorCombo3.AccessibleName = Nothing
        resources.ApplyResources(Me.UcLibColorCombo3, "UcLibColorCombo3")
        Me.UcLibColorCombo3.BackgroundImage = Nothing
        Me.UcLibColorCombo3.CheckBoxTrans = False
        Me.UcLibColorCombo3.ComboOffsetX = 70
        Me.UcLibColorCombo3.Couleur = "GlobalColor1"
        Me.UcLibColorCombo3.HideTrans = False
        Me.UcLibColorCombo3.LabelOffsetX = 0
        Me.UcLibColorCombo3.MaximumSize = New System.Drawing.Size(1000, 22)
        Me.UcLibColorCombo3.MinimumSize = New System.Drawing.Size(20, 22)
        Me.UcLibColorCombo3.Name = "UcLibColorCombo3"
        Me.UcLibColorCombo3.NoPalette = False
        '
        'Panel27
        '
        Me.Panel27.AccessibleDescription = Nothing
        Me.Panel27.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel27, "Panel27")
        Me.Panel27.BackgroundImage = Nothing
        Me.Panel27.Font = Nothing
        Me.Panel27.Name = "Panel27"
        '
        'UcLibColorCombo2
        '
        Me.UcLibColorCombo2.AccessibleDescription = Nothing
        Me.UcLibColorCombo2.AccessibleName = Nothing
        resources.ApplyResources(Me.UcLibColorCombo2, "UcLibColorCombo2")
        Me.UcLibColorCombo2.BackgroundImage = Nothing
        Me.UcLibColorCombo2.CheckBoxTrans = False
        Me.UcLibColorCombo2.ComboOffsetX = 70
        Me.UcLibColorCombo2.Couleur = "GlobalColor1"
        Me.UcLibColorCombo2.HideTrans = False
        Me.UcLibColorCombo2.LabelOffsetX = 0
        Me.UcLibColorCombo2.MaximumSize = New System.Drawing.Size(1000, 22)
        Me.UcLibColorCombo2.MinimumSize = New System.Drawing.Size(20, 22)
        Me.UcLibColorCombo2.Name = "UcLibColorCombo2"
        Me.UcLibColorCombo2.NoPalette = False
        '
        'UcLibColorCombo1
        '
        Me.UcLibColorCombo1.AccessibleDescription = Nothing
        Me.UcLibColorCombo1.AccessibleName = Nothing
        resources.ApplyResources(Me.UcLibColorCombo1, "UcLibColorCombo1")
        Me.UcLibColorCombo1.BackgroundImage = Nothing
        Me.UcLibColorCombo1.CheckBoxTrans = False
        Me.UcLibColorCombo1.ComboOffsetX = 70
        Me.UcLibColorCombo1.Couleur = "GlobalColor1"
        Me.UcLibColorCombo1.HideTrans = False
        Me.UcLibColorCombo1.LabelOffsetX = 0
        Me.UcLibColorCombo1.MaximumSize = New System.Drawing.Size(1000, 22)
        Me.UcLibColorCombo1.MinimumSize = New System.Drawing.Size(20, 22)
        Me.UcLibColorCombo1.Name = "UcLibColorCombo1"
        Me.UcLibColorCombo1.NoPalette = False
        '
        'Panel20
        '
        Me.Panel20.AccessibleDescription = Nothing
        Me.Panel20.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel20, "Panel20")
        Me.Panel20.BackgroundImage = Nothing
        Me.Panel20.Controls.Add(Me.panAppearance)
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Font = Nothing
        Me.Panel20.Name = "Panel20"
        '
        'panAppearance
        '
        Me.panAppearance.AccessibleDescription = Nothing
        Me.panAppearance.AccessibleName = Nothing
        resources.ApplyResources(Me.panAppearance, "panAppearance")
        Me.panAppearance.BackgroundImage = Nothing
        Me.panAppearance.Controls.Add(Me.Panel19)
        Me.panAppearance.Controls.Add(Me.UCLibColorBackground)
        Me.panAppearance.Controls.Add(Me.Label55)
        Me.panAppearance.Font = Nothing
        Me.panAppearance.Name = "panAppearance"
        '
        'Panel19
        '
        Me.Panel19.AccessibleDescription = Nothing
        Me.Panel19.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel19, "Panel19")
        Me.Panel19.BackgroundImage = Nothing
        Me.Panel19.Controls.Add(Me.txtBmpBack)
        Me.Panel19.Controls.Add(Me.Panel22)
        Me.Panel19.Controls.Add(Me.Panel24)
        Me.Panel19.Controls.Add(Me.Panel25)
        Me.Panel19.Font = Nothing
        Me.Panel19.Name = "Panel19"
        '
        'txtBmpBack
        '
        Me.txtBmpBack.AccessibleDescription = Nothing
        Me.txtBmpBack.AccessibleName = Nothing
        resources.ApplyResources(Me.txtBmpBack, "txtBmpBack")
        Me.txtBmpBack.BackgroundImage = Nothing
        Me.txtBmpBack.Font = Nothing
        Me.txtBmpBack.Name = "txtBmpBack"
        '
        'Panel22
        '
        Me.Panel22.AccessibleDescription = Nothing
        Me.Panel22.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel22, "Panel22")
        Me.Panel22.BackgroundImage = Nothing
        Me.Panel22.Controls.Add(Me.butBackOpen)
        Me.Panel22.Font = Nothing
        Me.Panel22.Name = "Panel22"
        '
        'butBackOpen
        '
        Me.butBackOpen.AccessibleDescription = Nothing
        Me.butBackOpen.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackOpen, "butBackOpen")
        Me.butBackOpen.BackgroundImage = Nothing
        Me.butBackOpen.Font = Nothing
        Me.butBackOpen.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackOpen.ImageList = Me.ImageList1
        Me.butBackOpen.Name = "butBackOpen"
        '
        'Panel24
        '
        Me.Panel24.AccessibleDescription = Nothing
        Me.Panel24.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel24, "Panel24")
        Me.Panel24.BackgroundImage = Nothing
        Me.Panel24.Controls.Add(Me.butBackDelete)
        Me.Panel24.Font = Nothing
        Me.Panel24.Name = "Panel24"
        '
        'butBackDelete
        '
        Me.butBackDelete.AccessibleDescription = Nothing
        Me.butBackDelete.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackDelete, "butBackDelete")
        Me.butBackDelete.BackgroundImage = Nothing
        Me.butBackDelete.Font = Nothing
        Me.butBackDelete.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackDelete.ImageList = Me.ImageList1
        Me.butBackDelete.Name = "butBackDelete"
        '
        'Panel25
        '
        Me.Panel25.AccessibleDescription = Nothing
        Me.Panel25.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel25, "Panel25")
        Me.Panel25.BackgroundImage = Nothing
        Me.Panel25.Controls.Add(Me.butBackMask)
        Me.Panel25.Font = Nothing
        Me.Panel25.Name = "Panel25"
        '
        'butBackMask
        '
        Me.butBackMask.AccessibleDescription = Nothing
        Me.butBackMask.AccessibleName = Nothing
        resources.ApplyResources(Me.butBackMask, "butBackMask")
        Me.butBackMask.BackgroundImage = Nothing
        Me.butBackMask.Font = Nothing
        Me.butBackMask.ForeColor = System.Drawing.SystemColors.Control
        Me.butBackMask.ImageList = Me.ImageList2
        Me.butBackMask.Name = "butBackMask"
        '
        'UCLibColorBackground
        '
        Me.UCLibColorBackground.AccessibleDescription = Nothing
        Me.UCLibColorBackground.AccessibleName = Nothing
        resources.ApplyResources(Me.UCLibColorBackground, "UCLibColorBackground")
        Me.UCLibColorBackground.BackgroundImage = Nothing
        Me.UCLibColorBackground.CheckBoxTrans = True
        Me.UCLibColorBackground.ComboOffsetX = 70
        Me.UCLibColorBackground.Couleur = "GlobalColor1"
        Me.UCLibColorBackground.HideTrans = True
        Me.UCLibColorBackground.LabelOffsetX = 0
        Me.UCLibColorBackground.MaximumSize = New System.Drawing.Size(1000, 22)
        Me.UCLibColorBackground.MinimumSize = New System.Drawing.Size(20, 22)
        Me.UCLibColorBackground.Name = "UCLibColorBackground"
        Me.UCLibColorBackground.NoPalette = True
        '
        'Label55
        '
        Me.Label55.AccessibleDescription = Nothing
        Me.Label55.AccessibleName = Nothing
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Font = Nothing
        Me.Label55.Name = "Label55"
        '
        'Panel21
        '
        Me.Panel21.AccessibleDescription = Nothing
        Me.Panel21.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel21, "Panel21")
        Me.Panel21.BackgroundImage = Nothing
        Me.Panel21.Font = Nothing
        Me.Panel21.Name = "Panel21"
        '
        'panCheckNormalLook
        '
        Me.panCheckNormalLook.AccessibleDescription = Nothing
        Me.panCheckNormalLook.AccessibleName = Nothing
        resources.ApplyResources(Me.panCheckNormalLook, "panCheckNormalLook")
        Me.panCheckNormalLook.BackgroundImage = Nothing
        Me.panCheckNormalLook.Controls.Add(Me.chkAppearanceOverride)
        Me.panCheckNormalLook.Controls.Add(Me.Panel17)
        Me.panCheckNormalLook.Font = Nothing
        Me.panCheckNormalLook.Name = "panCheckNormalLook"
        '
        'chkAppearanceOverride
        '
        Me.chkAppearanceOverride.AccessibleDescription = Nothing
        Me.chkAppearanceOverride.AccessibleName = Nothing
        resources.ApplyResources(Me.chkAppearanceOverride, "chkAppearanceOverride")
        Me.chkAppearanceOverride.BackgroundImage = Nothing
        Me.chkAppearanceOverride.Font = Nothing
        Me.chkAppearanceOverride.Name = "chkAppearanceOverride"
        Me.chkAppearanceOverride.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.AccessibleDescription = Nothing
        Me.Panel17.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel17, "Panel17")
        Me.Panel17.BackgroundImage = Nothing
        Me.Panel17.Font = Nothing
        Me.Panel17.Name = "Panel17"
        '
        'Panel6
        '
        Me.Panel6.AccessibleDescription = Nothing
        Me.Panel6.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BackgroundImage = Nothing
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.LmShadowLine9)
        Me.Panel6.Font = Nothing
        Me.Panel6.Name = "Panel6"
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'LmShadowLine9
        '
        Me.LmShadowLine9.AccessibleDescription = Nothing
        Me.LmShadowLine9.AccessibleName = Nothing
        resources.ApplyResources(Me.LmShadowLine9, "LmShadowLine9")
        Me.LmShadowLine9.BackgroundImage = Nothing
        Me.LmShadowLine9.Font = Nothing
        Me.LmShadowLine9.Name = "LmShadowLine9"
        Me.LmShadowLine9.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.AccessibleDescription = Nothing
        Me.Panel14.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.BackgroundImage = Nothing
        Me.Panel14.Controls.Add(Me.panFont)
        Me.Panel14.Controls.Add(Me.Panel15)
        Me.Panel14.Font = Nothing
        Me.Panel14.Name = "Panel14"
        '
        'panFont
        '
        Me.panFont.AccessibleDescription = Nothing
        Me.panFont.AccessibleName = Nothing
        resources.ApplyResources(Me.panFont, "panFont")
        Me.panFont.BackgroundImage = Nothing
        Me.panFont.Controls.Add(Me.cboFontFace)
        Me.panFont.Controls.Add(Me.cboFontSize)
        Me.panFont.Controls.Add(Me.Label52)
        Me.panFont.Controls.Add(Me.Label53)
        Me.panFont.Controls.Add(Me.chkItalic)
        Me.panFont.Controls.Add(Me.chkUnderline)
        Me.panFont.Controls.Add(Me.chkBold)
        Me.panFont.Controls.Add(Me.tpPosition)
        Me.panFont.Controls.Add(Me.UCLibFontColor)
        Me.panFont.Controls.Add(Me.Label51)
        Me.panFont.Font = Nothing
        Me.panFont.Name = "panFont"
        '
        'cboFontFace
        '
        Me.cboFontFace.AccessibleDescription = Nothing
        Me.cboFontFace.AccessibleName = Nothing
        resources.ApplyResources(Me.cboFontFace, "cboFontFace")
        Me.cboFontFace.BackgroundImage = Nothing
        Me.cboFontFace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontFace.Font = Nothing
        Me.cboFontFace.FormattingEnabled = True
        Me.cboFontFace.Name = "cboFontFace"
        '
        'cboFontSize
        '
        Me.cboFontSize.AccessibleDescription = Nothing
        Me.cboFontSize.AccessibleName = Nothing
        resources.ApplyResources(Me.cboFontSize, "cboFontSize")
        Me.cboFontSize.BackgroundImage = Nothing
        Me.cboFontSize.Font = Nothing
        Me.cboFontSize.FormattingEnabled = True
        Me.cboFontSize.Items.AddRange(New Object() {resources.GetString("cboFontSize.Items"), resources.GetString("cboFontSize.Items1"), resources.GetString("cboFontSize.Items2"), resources.GetString("cboFontSize.Items3"), resources.GetString("cboFontSize.Items4"), resources.GetString("cboFontSize.Items5"), resources.GetString("cboFontSize.Items6"), resources.GetString("cboFontSize.Items7"), resources.GetString("cboFontSize.Items8"), resources.GetString("cboFontSize.Items9"), resources.GetString("cboFontSize.Items10"), resources.GetString("cboFontSize.Items11"), resources.GetString("cboFontSize.Items12"), resources.GetString("cboFontSize.Items13")})
        Me.cboFontSize.Name = "cboFontSize"
        '
        'Label52
        '
        Me.Label52.AccessibleDescription = Nothing
        Me.Label52.AccessibleName = Nothing
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Font = Nothing
        Me.Label52.Name = "Label52"
        '
        'Label53
        '
        Me.Label53.AccessibleDescription = Nothing
        Me.Label53.AccessibleName = Nothing
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Font = Nothing
        Me.Label53.Name = "Label53"
        '
        'chkItalic
        '
        Me.chkItalic.AccessibleDescription = Nothing
        Me.chkItalic.AccessibleName = Nothing
        resources.ApplyResources(Me.chkItalic, "chkItalic")
        Me.chkItalic.BackgroundImage = Nothing
        Me.chkItalic.Font = Nothing
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.UseVisualStyleBackColor = True
        '
        'chkUnderline
        '
        Me.chkUnderline.AccessibleDescription = Nothing
        Me.chkUnderline.AccessibleName = Nothing
        resources.ApplyResources(Me.chkUnderline, "chkUnderline")
        Me.chkUnderline.BackgroundImage = Nothing
        Me.chkUnderline.Font = Nothing
        Me.chkUnderline.Name = "chkUnderline"
        Me.chkUnderline.UseVisualStyleBackColor = True
        '
        'chkBold
        '
        Me.chkBold.AccessibleDescription = Nothing
        Me.chkBold.AccessibleName = Nothing
        resources.ApplyResources(Me.chkBold, "chkBold")
        Me.chkBold.BackgroundImage = Nothing
        Me.chkBold.Font = Nothing
        Me.chkBold.Name = "chkBold"
        Me.chkBold.UseVisualStyleBackColor = True
        '
        'tpPosition
        '
        Me.tpPosition.AccessibleDescription = Nothing
        Me.tpPosition.AccessibleName = Nothing
        resources.ApplyResources(Me.tpPosition, "tpPosition")
        Me.tpPosition.BackgroundImage = Nothing
        Me.tpPosition.Font = Nothing
        Me.tpPosition.Name = "tpPosition"
        Me.tpPosition.Position = 0
        '
        'UCLibFontColor
        '
        Me.UCLibFontColor.AccessibleDescription = Nothing
        Me.UCLibFontColor.AccessibleName = Nothing
        resources.ApplyResources(Me.UCLibFontColor, "UCLibFontColor")
        Me.UCLibFontColor.BackgroundImage = Nothing
        Me.UCLibFontColor.CheckBoxTrans = False
        Me.UCLibFontColor.ComboOffsetX = 70
        Me.UCLibFontColor.Couleur = "GlobalColor1"
        Me.UCLibFontColor.HideTrans = True
        Me.UCLibFontColor.LabelOffsetX = 0
        Me.UCLibFontColor.MaximumSize = New System.Drawing.Size(1000, 22)
        Me.UCLibFontColor.MinimumSize = New System.Drawing.Size(20, 22)
        Me.UCLibFontColor.Name = "UCLibFontColor"
        Me.UCLibFontColor.NoPalette = True
        '
        'Label51
        '
        Me.Label51.AccessibleDescription = Nothing
        Me.Label51.AccessibleName = Nothing
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Font = Nothing
        Me.Label51.Name = "Label51"
        '
        'Panel15
        '
        Me.Panel15.AccessibleDescription = Nothing
        Me.Panel15.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.BackgroundImage = Nothing
        Me.Panel15.Font = Nothing
        Me.Panel15.Name = "Panel15"
        '
        'panCheckNormalFont
        '
        Me.panCheckNormalFont.AccessibleDescription = Nothing
        Me.panCheckNormalFont.AccessibleName = Nothing
        resources.ApplyResources(Me.panCheckNormalFont, "panCheckNormalFont")
        Me.panCheckNormalFont.BackgroundImage = Nothing
        Me.panCheckNormalFont.Controls.Add(Me.chkFontOverride)
        Me.panCheckNormalFont.Controls.Add(Me.Panel3)
        Me.panCheckNormalFont.Font = Nothing
        Me.panCheckNormalFont.Name = "panCheckNormalFont"
        '
        'chkFontOverride
        '
        Me.chkFontOverride.AccessibleDescription = Nothing
        Me.chkFontOverride.AccessibleName = Nothing
        resources.ApplyResources(Me.chkFontOverride, "chkFontOverride")
        Me.chkFontOverride.BackgroundImage = Nothing
        Me.chkFontOverride.Font = Nothing
        Me.chkFontOverride.Name = "chkFontOverride"
        Me.chkFontOverride.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.AccessibleDescription = Nothing
        Me.Panel3.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackgroundImage = Nothing
        Me.Panel3.Font = Nothing
        Me.Panel3.Name = "Panel3"
        '
        'Panel11
        '
        Me.Panel11.AccessibleDescription = Nothing
        Me.Panel11.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.BackgroundImage = Nothing
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.LmShadowLine17)
        Me.Panel11.Font = Nothing
        Me.Panel11.Name = "Panel11"
        '
        'Label56
        '
        Me.Label56.AccessibleDescription = Nothing
        Me.Label56.AccessibleName = Nothing
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'LmShadowLine17
        '
        Me.LmShadowLine17.AccessibleDescription = Nothing
        Me.LmShadowLine17.AccessibleName = Nothing
        resources.ApplyResources(Me.LmShadowLine17, "LmShadowLine17")
        Me.LmShadowLine17.BackgroundImage = Nothing
        Me.LmShadowLine17.Font = Nothing
        Me.LmShadowLine17.Name = "LmShadowLine17"
        Me.LmShadowLine17.TabStop = False
        '
        'ImageUtilList
        '
        Me.ImageUtilList.ImageStream = CType(resources.GetObject("ImageUtilList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageUtilList.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageUtilList.Images.SetKeyName(0, "")
        Me.ImageUtilList.Images.SetKeyName(1, "")
        '
        'UCItemStyle
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel1)
        Me.Font = Nothing
        Me.Name = "UCItemStyle"
        Me.Panel1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.panBorder.ResumeLayout(False)
        Me.panBorder.PerformLayout()
        Me.panCheckNormalBorder.ResumeLayout(False)
        Me.panCheckNormalBorder.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.panAppearance.ResumeLayout(False)
        Me.panAppearance.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.Panel24.ResumeLayout(False)
        Me.Panel25.ResumeLayout(False)
        Me.panCheckNormalLook.ResumeLayout(False)
        Me.panCheckNormalLook.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.panFont.ResumeLayout(False)
        Me.panFont.PerformLayout()
        Me.panCheckNormalFont.ResumeLayout(False)
        Me.panCheckNormalFont.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboFontFace As System.Windows.Forms.ComboBox
    Friend WithEvents cboFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents ImageUtilList As System.Windows.Forms.ImageList
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBorderWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents LmShadowLine9 As LMUtilRes11.LMShadowLine
    Friend WithEvents LmShadowLine17 As LMUtilRes11.LMShadowLine
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents UCLibColorBorder As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents chkItalic As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnderline As System.Windows.Forms.CheckBox
    Friend WithEvents chkBold As System.Windows.Forms.CheckBox
    Friend WithEvents tpPosition As LMUtilRes11.LMTextPos
    Friend WithEvents UCLibColorBackground As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents UCLibFontColor As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butBackLastOpen As System.Windows.Forms.Button
    Friend WithEvents butBackLastDelete As System.Windows.Forms.Button
    Friend WithEvents txtBmpLast As LMUtilRes11.LMPathBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LmShadowLine1 As LMUtilRes11.LMShadowLine
    Friend WithEvents panAppearance As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents panFont As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents panBorder As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents panCheckNormalFont As System.Windows.Forms.Panel
    Friend WithEvents chkFontOverride As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents panCheckNormalBorder As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents panCheckNormalLook As System.Windows.Forms.Panel
    Friend WithEvents chkAppearanceOverride As System.Windows.Forms.CheckBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents chkBorderOverride As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents txtBmpFirst As LMUtilRes11.LMPathBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents butBackFirstOpen As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents butBackFirstDelete As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents butBackFirstMask As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents butBackLastMask As System.Windows.Forms.Button
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents txtBmpBack As LMUtilRes11.LMPathBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents butBackDelete As System.Windows.Forms.Button
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents butBackMask As System.Windows.Forms.Button
    Friend WithEvents UcLibColorCombo3 As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents UcLibColorCombo2 As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents UcLibColorCombo1 As LMWebCreatorKernelRes11.UCLibColorCombo
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents butBackOpen As System.Windows.Forms.Button

End Class
