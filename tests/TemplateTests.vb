Imports System.IO

Public Class TemplateTests
    ''' <summary>
    ''' Vertical screen DPI, used to turn points into pixel heights as -(points × dpi / 72). At 96
    ''' dpi, 12 pt gives -16.
    ''' </summary>
    Private Shared ReadOnly s_dpi As Single = New Control().CreateGraphics().DpiY

    ''' <summary>
    ''' Of GetFont's fourteen outputs, only height and weight are returned.
    ''' </summary>
    Private Shared Function FontOf(ByVal s As CLMItemSubStyle) As Integer()
        Dim h, w, esc, ori, weight As Integer, it, ul, so, cs, op, cp, q, pf As Byte, face As String = Nothing
        s.GetFont(h, w, esc, ori, weight, it, ul, so, cs, op, cp, q, pf, face)
        Return {h, weight}
    End Function

    ''' <summary>
    ''' Sets height and weight with face "Sans". Every other field is 0.
    ''' </summary>
    Private Shared Sub SetFont(ByVal s As CLMItemSubStyle, ByVal height As Integer, ByVal weight As Integer)
        Dim z As Integer, b As Byte, face As String = "Sans"
        s.SetFont(height, z, z, z, weight, b, b, b, b, b, b, b, b, face)
    End Sub

    ''' <summary>
    ''' Index 0 is the normal item style and 1 is the rollover style.
    ''' </summary>
    Private Shared Function Styles(ByVal menu As CLMMenuSystem) As CLMItemSubStyle()
        Dim t As CLMMenuTemplate = Nothing, item As CLMItemSubStyle = Nothing, rollOver As CLMItemSubStyle = Nothing
        menu.GetTemplate(t)
        t.GetItemStyles(item, rollOver)
        Return {item, rollOver}
    End Function

    Private Shared Function Control(Of T As Control)(ByVal style As UCItemStyle, ByVal name As String) As T
        Return Find(Of T)(style, name)
    End Function

    <Fact>
    Sub CustomizingSavesTheTemplateInTheSite()
        Dim menu As CLMMenuSystem = NewMenu("0|Home")
        Dim kernel As CLMKernel = Nothing
        menu.GetKernel(kernel)
        ' A fresh site folder, so the custom template numbering starts at 001.
        kernel.ScnPath = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & "/"
        Dim template As CLMMenuTemplate = Nothing
        menu.GetTemplate(template)
        Dim shownName As String = Nothing
        ' Each customization saves a new numbered file under MenuTemplates in the site, so the
        ' second round gets 002.
        For Each expected As String In {"CustomMenu001.LMT", "CustomMenu002.LMT"}
            ' Each round starts from a template file outside the site folder.
            template.TemplateFilename = Path.Combine(Path.GetTempPath(), "library.lmt")
            WhenShown(Of FormMenuSystem2)(
                Sub(f)
                    WhenShown(Of FormMenuTemplate)(
                        Sub(t)
                            Dim normal As UCItemStyle = Find(Of UCItemStyle)(t, "UcItemStyleNormal")
                            Control(Of ComboBox)(normal, "cboFontSize").Text = "12"
                            Control(Of CheckBox)(normal, "chkBold").Checked = True
                            Control(Of TextBox)(normal, "txtBorderWidth").Text = "3"
                            Click(t, "butOK")
                        End Sub)
                    ' Customizing opens FormMenuTemplate, where the inner handler sets 12 pt, bold
                    ' and border 3. The main dialog then shows "Custom:" as the name.
                    Click(f, "butCustomizeTemplate")
                    shownName = Find(Of TextBox)(f, "txtTemplate").Text
                    Click(f, "ButOk")
                End Sub)
            Assert.True(NewPlugin(menu).ModifyDialog(menu, "en-US"))
            Assert.Equal("Custom:", shownName)
            Assert.Equal(kernel.ScnPath & "MenuTemplates/" & expected, template.TemplateFilename)
            ' Loading the saved file into a new menu must give the same values, so the edits are
            ' in the file and not only in memory.
            Dim loaded As New CLMMenuSystem(kernel)
            loaded.LoadTemplate(template.TemplateFilename)
            For Each m As CLMMenuSystem In {menu, loaded}
                ' 12 pt gives -CInt(12 × dpi / 72), which is -16 at 96 dpi, and bold is weight
                ' 700.
                Assert.Equal({-CInt(12 * s_dpi / 72), 700}, FontOf(Styles(m)(0)))
                Assert.Equal(3, Styles(m)(0).borderWidth)
            Next
        Next
        Directory.Delete(kernel.ScnPath, True)
    End Sub

    <Fact>
    Sub ACheckedUseNormalBoxLeavesTheRolloverFontAlone()
        Dim menu As CLMMenuSystem = NewMenu("0|Home")
        Dim kernel As CLMKernel = Nothing, template As CLMMenuTemplate = Nothing
        menu.GetKernel(kernel)
        menu.GetTemplate(template)
        ' The rollover style starts with its own font of -20 px at weight 400.
        SetFont(Styles(menu)(1), -20, 400)
        Using f As New FormMenuTemplate(template, kernel)
            f.Show()
            ' Checking the box and pressing OK clears useFont but leaves the stored -20/400 font
            ' untouched.
            Control(Of CheckBox)(Find(Of UCItemStyle)(f, "UcItemStyleRollOver"), "chkFontOverride").Checked = True
            Click(f, "butOK")
        End Using
        Assert.False(Styles(menu)(1).useFont)
        Assert.Equal({-20, 400}, FontOf(Styles(menu)(1)))
    End Sub

    Private Shared Function Editing(ByVal style As CLMItemSubStyle, Optional ByVal reference As CLMItemSubStyle = Nothing) As UCItemStyle
        ' The use-normal box is shown when a reference style is given, or when the style does not
        ' use its own font.
        Dim u As New UCItemStyle With {.ShowUseNormalCheck = reference IsNot Nothing OrElse Not style.useFont}
        u.Init(New CLMKernel, style, reference)
        Return u
    End Function

    <Fact>
    Sub FontSizesTurnBetweenPixelsAndPointsAtTheScreensDpi()
        Dim style As New CLMItemSubStyle
        SetFont(style, -16, 400)
        Dim u As UCItemStyle = Editing(style)
        ' A height of -16 px shows as 16 × 72 / dpi points, which is "12" at 96 dpi.
        Assert.Equal(CStr(16 * 72 / s_dpi), Control(Of ComboBox)(u, "cboFontSize").Text)
        ' "10" is stored as -CInt(10 × dpi / 72). At 96 dpi, 13.33 becomes -13.
        Control(Of ComboBox)(u, "cboFontSize").Text = "10"
        u.CommitControlValues()
        Assert.Equal(-CInt(10 * s_dpi / 72), FontOf(style)(0))
    End Sub

    <Fact>
    Sub OnlyWeight700IsBold()
        Dim shown As New List(Of Boolean)
        ' Only weight 700 checks the Bold box; 600 and 800 leave it clear.
        For Each weight As Integer In {600, 700, 800}
            Dim style As New CLMItemSubStyle
            SetFont(style, -16, weight)
            shown.Add(Control(Of CheckBox)(Editing(style), "chkBold").Checked)
        Next
        Assert.Equal({False, True, False}, shown)
        Dim bold As New CLMItemSubStyle
        SetFont(bold, -16, 800)
        Dim u As UCItemStyle = Editing(bold)
        ' Committing with Bold clear replaces the 800 with weight 0.
        u.CommitControlValues()
        Assert.Equal(0, FontOf(bold)(1))
    End Sub

    <Fact>
    Sub TheReferenceStyleIsShownOnlyWhenGiven()
        Dim reference As New CLMItemSubStyle
        SetFont(reference, -24, 400)
        Dim own As New CLMItemSubStyle With {.useFont = False}
        SetFont(own, -16, 400)
        ' With a reference, the box shows the reference's 24 px (18 pt at 96 dpi). Without one, it
        ' shows the style's own 16 px (12 pt).
        Assert.Equal(CStr(24 * 72 / s_dpi), Control(Of ComboBox)(Editing(own, reference), "cboFontSize").Text)
        Assert.Equal(CStr(16 * 72 / s_dpi), Control(Of ComboBox)(Editing(own), "cboFontSize").Text)
    End Sub

    <Fact>
    Sub TheBorderWidthIsRoundedToEvenAndMustBeANumber()
        Dim widths As New List(Of Integer)
        ' Rounds half to even: 2.5 becomes 2 and 3.5 becomes 4.
        For Each text As String In {"2.5", "3.5"}
            Dim style As New CLMItemSubStyle
            Dim u As UCItemStyle = Editing(style)
            Control(Of TextBox)(u, "txtBorderWidth").Text = text
            u.CommitControlValues()
            widths.Add(style.borderWidth)
        Next
        Assert.Equal({2, 4}, widths)
        Dim empty As UCItemStyle = Editing(New CLMItemSubStyle)
        Control(Of TextBox)(empty, "txtBorderWidth").Text = ""
        ' An empty width text makes the commit throw InvalidCastException.
        Assert.Throws(Of InvalidCastException)(Sub() empty.CommitControlValues())
    End Sub

    <Fact>
    Sub TheMaskDialogOpensAfterACommitAndItsLabelIsNeverStored()
        Dim style As New CLMItemSubStyle
        style.SetBackImage(0, "back.png")
        Dim u As UCItemStyle = Editing(style)
        For Each round As Integer In {1, 2}
            ' Accepts the mask dialog as soon as it is idle. The second round shows the dialog
            ' opens again after a commit.
            WhenShown(Of LMWebCreatorKernelRes11.FormMaskAdmin)(Sub(f) f.DialogResult = DialogResult.OK)
            Click(u, "butBackMask")
            ' The box shows the "(Composite Mask)" label, but the commit keeps "back.png" as the
            ' stored back image.
            Assert.Equal("(Composite Mask)", Control(Of TextBox)(u, "txtBmpBack").Text)
            u.CommitControlValues()
            Assert.Equal("back.png", style.GetBackImage(0))
        Next
    End Sub

    <Fact>
    Sub TheThreeMaskSlotsAreCommittedInOrder()
        Dim style As New CLMItemSubStyle
        ' Gives the three slots 2, 1 and 3 masks, each named after its own file.
        Dim masks As String() = {"a b", "c", "d e f"}
        For slot As Integer = 0 To 2
            style.SetBackImage(slot, "back" & slot & ".png")
            For Each name As String In masks(slot).Split(" "c)
                style.AddMask(slot, name, name & ".png")
            Next
        Next
        ' A commit with the controls untouched must keep every slot's masks, their order and its
        ' back image.
        Editing(style).CommitControlValues()
        For slot As Integer = 0 To 2
            Dim n As Integer, names As New List(Of String)
            style.GetNMasks(slot, n)
            For i As Integer = 0 To n - 1
                Dim p As String = Nothing, name As String = Nothing
                style.GetMask(slot, i, p, name)
                names.Add(name & "=" & p)
            Next
            Assert.Equal(masks(slot).Split(" "c).Select(Function(m) m & "=" & m & ".png"), names)
            Assert.Equal("back" & slot & ".png", style.GetBackImage(slot))
        Next
    End Sub
End Class
