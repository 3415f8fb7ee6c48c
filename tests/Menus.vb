''' <summary>Builds a menu system as the host hands it to the plug-in.</summary>
Module Menus
    ''' <summary>Each item is "level|caption|link".</summary>
    Function NewMenu(ByVal ParamArray items() As String) As CLMMenuSystem
        Dim kernel As New CLMKernel With {.ScnPath = IO.Path.GetTempPath()}
        Dim menu As New CLMMenuSystem(kernel) With {.ObjectName = "Menu1"}
        For Each s As String In items
            Dim parts() As String = s.Split("|"c)
            Dim mi As CLMMenuSystemItem = Nothing
            menu.AppendMenuSystemItem(mi)
            mi.Indentation = CInt(parts(0))
            mi.CaptionNormal = parts(1)
            mi.LogicalName = parts(1)
            Dim b As CLMBranch = Nothing
            mi.GetBranch(b)
            If parts.Length > 2 Then b.LinkTo = parts(2)
        Next
        Return menu
    End Function

    ''' <summary>The items as "level name relpos link", one a line.</summary>
    Function Describe(ByVal menu As CLMMenuSystem) As String
        Dim n As Integer
        menu.GetMenuSystemItemsCount(n)
        Dim lines As New List(Of String)
        For i As Integer = 0 To n - 1
            Dim mi As CLMMenuSystemItem = Nothing
            menu.GetMenuSystemItem(i, mi)
            Dim b As CLMBranch = Nothing
            mi.GetBranch(b)
            lines.Add(String.Join(" ", mi.Indentation, mi.LogicalName, mi.RelPos, b.LinkTo).Trim())
        Next
        Return String.Join(vbLf, lines)
    End Function
End Module

''' <summary>Joins the plug-in to a menu as the host does, and drives its modal dialogs.</summary>
Module Plugin
    Function NewPlugin(ByVal menu As CLMMenuSystem, Optional ByVal grid As PropertyGrid = Nothing) As Object
        Reflection.Assembly.Load("LMWebCreatorMenuSystemRes11")
        Dim p As Object = CreateObject("LMWebCreatorMenuSystemRes11.NETComClass")
        Assert.True(p.SetObject(menu))
        Dim kernel As CLMKernel = Nothing
        menu.GetKernel(kernel)
        p.Init(kernel, grid)
        Return p
    End Function

    ''' <summary>Runs action on the first open form of type T once the modal loop is idle.</summary>
    Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim handler As EventHandler = Nothing
        handler = Sub(s, e)
                      Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                      If f Is Nothing OrElse Not f.Visible Then Return
                      RemoveHandler Application.Idle, handler
                      action(f)
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    Sub Click(ByVal parent As Control, ByVal name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub
End Module

''' <summary>Raises a control's events as Windows Forms does for a click, a drag or an activation.</summary>
Module Events
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim t As Type = target.GetType()
        Dim m As Reflection.MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        m.Invoke(target, New Object() {e})
    End Sub

    ''' <summary>A mouse click on an item of the editor, at a point of its panel or away from it.</summary>
    Sub ClickItem(ByVal item As UCItemEditor.MIstruct, Optional ByVal at As Point? = Nothing)
        Cursor.Position = If(at.HasValue, item.m_panel.PointToScreen(at.Value), Point.Empty)
        Raise(item.m_panel, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    Function Drag(ByVal itemID As String) As DragEventArgs
        Return New DragEventArgs(New DataObject(DataFormats.Text, itemID), 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
    End Function

    Function Shown(Of T As Control)(ByVal control As T) As T
        Dim f As New Form With {.Size = New Size(600, 400)}
        control.Dock = DockStyle.Fill
        f.Controls.Add(control)
        f.Show()
        Return control
    End Function
End Module
