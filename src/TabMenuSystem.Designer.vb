Partial Public Class TabMenuSystem
    Inherits System.Windows.Forms.UserControl

    'Cancella tutte le risorse in uso.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    Friend WithEvents UcItemEditor1 As UCItemEditor
    Friend WithEvents txtLink As System.Windows.Forms.TextBox
    Friend WithEvents txtCaption As System.Windows.Forms.TextBox
    Friend WithEvents butLink As System.Windows.Forms.Button
    Friend WithEvents butCustomize As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents butCustomizeTemplate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LmShadowLine1 As LMUtilRes11.LMShadowLine
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LmShadowLine3 As LMUtilRes11.LMShadowLine
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LmShadowLine5 As LMUtilRes11.LMShadowLine
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LmShadowLine2 As LMUtilRes11.LMShadowLine
    Private WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtTemplate As System.Windows.Forms.TextBox
    Friend WithEvents btnSelFromLib As System.Windows.Forms.Button
    Friend WithEvents ImageUtilList As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TabMenuSystem))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.UcItemEditor1 = New LMWebCreatorMenuSystemRes11.UCItemEditor()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LmShadowLine1 = New LMUtilRes11.LMShadowLine()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LmShadowLine3 = New LMUtilRes11.LMShadowLine()
        Me.txtCaption = New System.Windows.Forms.TextBox()
        Me.butCustomize = New System.Windows.Forms.Button()
        Me.ImageUtilList = New System.Windows.Forms.ImageList(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.butLink = New System.Windows.Forms.Button()
        Me.txtLink = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.butCustomizeTemplate = New System.Windows.Forms.Button()
        Me.btnSelFromLib = New System.Windows.Forms.Button()
        Me.txtTemplate = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LmShadowLine2 = New LMUtilRes11.LMShadowLine()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LmShadowLine5 = New LMUtilRes11.LMShadowLine()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.UcItemEditor1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel6)
        '
        'UcItemEditor1
        '
        resources.ApplyResources(Me.UcItemEditor1, "UcItemEditor1")
        Me.UcItemEditor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UcItemEditor1.Name = "UcItemEditor1"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel7)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel10)
        Me.Panel8.Controls.Add(Me.Panel9)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.MinimumSize = New System.Drawing.Size(262, 150)
        Me.Panel8.Name = "Panel8"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel11)
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.WebBrowser1)
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        '
        'WebBrowser1
        '
        resources.ApplyResources(Me.WebBrowser1, "WebBrowser1")
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.LmShadowLine1)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'LmShadowLine1
        '
        resources.ApplyResources(Me.LmShadowLine1, "LmShadowLine1")
        Me.LmShadowLine1.Name = "LmShadowLine1"
        Me.LmShadowLine1.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.TextBox1)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.LmShadowLine3)
        Me.Panel7.Controls.Add(Me.txtCaption)
        Me.Panel7.Controls.Add(Me.butCustomize)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.butLink)
        Me.Panel7.Controls.Add(Me.txtLink)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'LmShadowLine3
        '
        resources.ApplyResources(Me.LmShadowLine3, "LmShadowLine3")
        Me.LmShadowLine3.Name = "LmShadowLine3"
        Me.LmShadowLine3.TabStop = False
        '
        'txtCaption
        '
        resources.ApplyResources(Me.txtCaption, "txtCaption")
        Me.txtCaption.Name = "txtCaption"
        '
        'butCustomize
        '
        resources.ApplyResources(Me.butCustomize, "butCustomize")
        Me.butCustomize.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.butCustomize.ImageList = Me.ImageUtilList
        Me.butCustomize.Name = "butCustomize"
        Me.butCustomize.UseVisualStyleBackColor = True
        '
        'ImageUtilList
        '
        Me.ImageUtilList.ImageStream = CType(resources.GetObject("ImageUtilList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageUtilList.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageUtilList.Images.SetKeyName(0, "")
        Me.ImageUtilList.Images.SetKeyName(1, "")
        Me.ImageUtilList.Images.SetKeyName(2, "")
        Me.ImageUtilList.Images.SetKeyName(3, "")
        Me.ImageUtilList.Images.SetKeyName(4, "")
        Me.ImageUtilList.Images.SetKeyName(5, "")
        Me.ImageUtilList.Images.SetKeyName(6, "pencil.bmp")
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'butLink
        '
        resources.ApplyResources(Me.butLink, "butLink")
        Me.butLink.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.butLink.ImageList = Me.ImageUtilList
        Me.butLink.Name = "butLink"
        Me.butLink.UseVisualStyleBackColor = True
        '
        'txtLink
        '
        resources.ApplyResources(Me.txtLink, "txtLink")
        Me.txtLink.Name = "txtLink"
        Me.txtLink.ReadOnly = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.SplitContainer1)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.butCustomizeTemplate)
        Me.Panel4.Controls.Add(Me.btnSelFromLib)
        Me.Panel4.Controls.Add(Me.txtTemplate)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.LmShadowLine2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.LmShadowLine5)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'butCustomizeTemplate
        '
        resources.ApplyResources(Me.butCustomizeTemplate, "butCustomizeTemplate")
        Me.butCustomizeTemplate.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.butCustomizeTemplate.ImageList = Me.ImageUtilList
        Me.butCustomizeTemplate.Name = "butCustomizeTemplate"
        Me.butCustomizeTemplate.UseVisualStyleBackColor = True
        '
        'btnSelFromLib
        '
        resources.ApplyResources(Me.btnSelFromLib, "btnSelFromLib")
        Me.btnSelFromLib.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSelFromLib.ImageList = Me.ImageUtilList
        Me.btnSelFromLib.Name = "btnSelFromLib"
        Me.ToolTip1.SetToolTip(Me.btnSelFromLib, resources.GetString("btnSelFromLib.ToolTip"))
        '
        'txtTemplate
        '
        resources.ApplyResources(Me.txtTemplate, "txtTemplate")
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.ReadOnly = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'LmShadowLine2
        '
        resources.ApplyResources(Me.LmShadowLine2, "LmShadowLine2")
        Me.LmShadowLine2.Name = "LmShadowLine2"
        Me.LmShadowLine2.TabStop = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'LmShadowLine5
        '
        resources.ApplyResources(Me.LmShadowLine5, "LmShadowLine5")
        Me.LmShadowLine5.Name = "LmShadowLine5"
        Me.LmShadowLine5.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        '
        'TabMenuSystem
        '
        Me.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me, "$this")
        Me.MinimumSize = New System.Drawing.Size(325, 381)
        Me.Name = "TabMenuSystem"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
