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
