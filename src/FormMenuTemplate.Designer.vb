<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMenuTemplate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageNormal = New System.Windows.Forms.TabPage()
        Me.UcItemStyleNormal = New LMWebCreatorMenuSystemRes11.UCItemStyle()
        Me.TabPageRollOver = New System.Windows.Forms.TabPage()
        Me.UcItemStyleRollOver = New LMWebCreatorMenuSystemRes11.UCItemStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPageNormal.SuspendLayout()
        Me.TabPageRollOver.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageNormal)
        Me.TabControl1.Controls.Add(Me.TabPageRollOver)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.TabIndex = 0
        '
        'TabPageNormal
        '
        Me.TabPageNormal.Controls.Add(Me.UcItemStyleNormal)
        Me.TabPageNormal.Name = "TabPageNormal"
        Me.TabPageNormal.UseVisualStyleBackColor = True
        '
        'UcItemStyleNormal
        '
        Me.UcItemStyleNormal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcItemStyleNormal.Name = "UcItemStyleNormal"
        '
        'TabPageRollOver
        '
        Me.TabPageRollOver.Controls.Add(Me.UcItemStyleRollOver)
        Me.TabPageRollOver.Name = "TabPageRollOver"
        Me.TabPageRollOver.UseVisualStyleBackColor = True
        '
        'UcItemStyleRollOver
        '
        Me.UcItemStyleRollOver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcItemStyleRollOver.Name = "UcItemStyleRollOver"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butOK)
        Me.Panel1.Controls.Add(Me.butCancel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 36)
        '
        'butOK
        '
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(254, 6)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 0
        Me.butOK.Text = "OK"
        '
        'butCancel
        '
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancel.Location = New System.Drawing.Point(337, 6)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 1
        Me.butCancel.Text = "Cancel"
        '
        'FormMenuTemplate
        '
        Me.AcceptButton = Me.butOK
        Me.CancelButton = Me.butCancel
        Me.ClientSize = New System.Drawing.Size(420, 560)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMenuTemplate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Menu Template"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageNormal.ResumeLayout(False)
        Me.TabPageRollOver.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageNormal As System.Windows.Forms.TabPage
    Friend WithEvents UcItemStyleNormal As LMWebCreatorMenuSystemRes11.UCItemStyle
    Friend WithEvents TabPageRollOver As System.Windows.Forms.TabPage
    Friend WithEvents UcItemStyleRollOver As LMWebCreatorMenuSystemRes11.UCItemStyle
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
End Class
