Imports LMHypKernelWrp11
Imports LMHypMenuSystemWRP11
Imports LMWebCreatorKernelRes11

''' <summary>
''' Edits the look of a menu template: its item style, and its rollover style, whose groups can
''' follow the item style instead.
''' </summary>
Public Class FormMenuTemplate
    Private m_template As CLMMenuTemplate
    Private m_kernel As CLMKernel
    Private m_ResMan As Resources.ResourceManager = New Resources.ResourceManager("LMWebCreatorMenuSystemRes11.strings", Me.GetType().Assembly)

    Public Sub New(ByVal template As CLMMenuTemplate, ByVal kernel As CLMKernel)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_template = template
        m_kernel = kernel
        TabPageNormal.Text = m_ResMan.GetString("RES_TABNORMAL")
        TabPageRollOver.Text = m_ResMan.GetString("RES_TABROLLOVER")

        Dim itemStyle, rollOverStyle As CLMItemSubStyle
        m_template.GetItemStyles(itemStyle, rollOverStyle)
        UcItemStyleNormal.Init(m_kernel, itemStyle, Nothing)
        ' The check rows must be shown before Init, which reads them to fill the boxes.
        UcItemStyleRollOver.ShowUseNormalCheck = True
        UcItemStyleRollOver.Init(m_kernel, rollOverStyle, itemStyle)
        Call VBHelpers.LMInitControls(Controls, m_kernel)
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        UcItemStyleNormal.CommitControlValues()
        UcItemStyleRollOver.CommitControlValues()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
