Imports System.ComponentModel

Public Class PropertyGridTests
    <Fact>
    Sub TheGridShowsTheMenuSettingsThatItsStylesUse()
        Dim menu As CLMMenuSystem = NewMenu("0|Home")
        Dim grid As New PropertyGrid
        NewPlugin(menu, grid)
        Dim readOnlyAt As New List(Of Boolean)
        ' FrameWidth is read-only at frame styles 0 and 2, and editable only at 1.
        For Each frameStyle As Integer In {0, 1, 2}
            menu.frameStyle = frameStyle
            ' The descriptors are fetched again after each change, so the read-only state follows
            ' the current frameStyle.
            readOnlyAt.Add(TypeDescriptor.GetProperties(grid.SelectedObject)("FrameWidth").IsReadOnly)
        Next
        Assert.Equal({True, False, True}, readOnlyAt)
        ' Width and Height are read-only in every case, under the "Dimensions" category.
        For Each name As String In {"Width", "Height"}
            Dim pd As PropertyDescriptor = TypeDescriptor.GetProperties(grid.SelectedObject)(name)
            Assert.True(pd.IsReadOnly)
            Assert.Equal("Dimensions", pd.Category)
        Next
    End Sub

    <Fact>
    Sub ASettingThatTheBaseMakesReadOnlyStaysSo()
        Dim menu As CLMMenuSystem = NewMenu()
        menu.frameStyle = 1
        ' The base descriptor is read-only. Even at frame style 1, where FrameWidth is editable,
        ' the wrapper keeps it read-only.
        Dim base As PropertyDescriptor = TypeDescriptor.CreateProperty(GetType(CLMMenuSystem), "FrameWidth", GetType(Integer), ReadOnlyAttribute.Yes)
        Assert.True(New NETComClass.MenuSystemPropPropertyDescriptor(base, menu).IsReadOnly)
    End Sub

    <Fact>
    Sub MenuSystemPropsBuildsItsPropertiesOnce()
        Dim menu As CLMMenuSystem = NewMenu()
        Dim props As New NETComClass.CMenuSystemProps(Nothing, menu, New CLMKernel)
        ' The first call, filtered by category, builds the collection. Later calls, with or
        ' without filters, return that same instance.
        Dim first As PropertyDescriptorCollection = props.DerivedClassGetPropertiesParam({New CategoryAttribute("None")})
        Assert.Same(first, props.DerivedClassGetProperties())
        Assert.Same(first, props.DerivedClassGetPropertiesParam({BrowsableAttribute.Yes}))
    End Sub

    <Fact>
    Sub ItemsNoEditableConverterOffersNoList()
        Assert.False(New ItemsNoEditableConverter().GetStandardValuesSupported(Nothing))
    End Sub
End Class
