' Plain stand-in for the property-grid part of the host's kernel resources (namespaces
' LMWebCreatorKernelRes11 and LMNETRes11). Names and categories are translated from a small table
' of this stand-in's own; the host's translations are not rebuilt.
Imports System.ComponentModel
Imports LMNETRes11

Namespace LMNETRes11
    ''' <summary>The host's link object; the plug-in only hands it on.</summary>
    Public Class CLink
    End Class
End Namespace

Namespace LMWebCreatorKernelRes11

    Friend Module Translations
        Private ReadOnly s_table As New Dictionary(Of String, String) From {
            {"CAT_DIMENSIONS", "Dimensions"}, {"FrameColor", "Frame colour"}, {"FrameWidth", "Frame width"},
            {"DimRootWidth", "Root width"}, {"DimRootHeight", "Root height"},
            {"DimSubWidth", "Sub-item width"}, {"DimSubHeight", "Sub-item height"},
            {"frameStyle", "Frame style"}, {"sizingRoot", "Root sizing"}, {"sizingSub", "Sub-item sizing"},
            {"ObjectName", "Name"}}

        Friend Function Translate(ByVal key As String) As String
            Dim s As String = Nothing
            If key IsNot Nothing AndAlso s_table.TryGetValue(key, s) Then Return s
            Return key
        End Function
    End Module

    Public Class GlobalizedCategoryAttribute
        Inherits CategoryAttribute

        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub

        Protected Overrides Function GetLocalizedString(ByVal value As String) As String
            Return Translate(value)
        End Function
    End Class

    ''' <summary>Shows a property under its translated name and category.</summary>
    Public Class GlobalizedPropertyDescriptor
        Inherits PropertyDescriptor

        Public basePropertyDescriptor As PropertyDescriptor

        Public Sub New(ByRef basePropertyDescriptor As PropertyDescriptor)
            MyBase.New(basePropertyDescriptor)
            Me.basePropertyDescriptor = basePropertyDescriptor
        End Sub

        Public Overrides ReadOnly Property DisplayName As String
            Get
                Return Translate(basePropertyDescriptor.Name)
            End Get
        End Property

        Public Overrides ReadOnly Property Category As String
            Get
                Return Translate(basePropertyDescriptor.Category)
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return basePropertyDescriptor.IsReadOnly
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType As Type
            Get
                Return basePropertyDescriptor.ComponentType
            End Get
        End Property

        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return basePropertyDescriptor.PropertyType
            End Get
        End Property

        ''' <summary>A property that the owner shows by proxy is read on the object it wraps.</summary>
        Private Function Target(ByVal component As Object) As Object
            If TypeOf component Is ClassBasePropertiesObject AndAlso Not ComponentType.IsInstanceOfType(component) Then
                Return CType(component, ClassBasePropertiesObject).m_object
            End If
            Return component
        End Function

        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return basePropertyDescriptor.CanResetValue(Target(component))
        End Function

        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return basePropertyDescriptor.GetValue(Target(component))
        End Function

        Public Overrides Sub ResetValue(ByVal component As Object)
            basePropertyDescriptor.ResetValue(Target(component))
        End Sub

        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            basePropertyDescriptor.SetValue(Target(component), value)
        End Sub

        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return basePropertyDescriptor.ShouldSerializeValue(Target(component))
        End Function
    End Class

    ''' <summary>The property grid's view of an object: its properties, translated.</summary>
    Public Class GlobalizedObject
        Implements ICustomTypeDescriptor

        Public globalizedProps As PropertyDescriptorCollection

        Public Overridable Function DerivedClassGetProperties() As PropertyDescriptorCollection
            Return DerivedClassGetPropertiesParam(Nothing)
        End Function

        Public Overridable Function DerivedClassGetPropertiesParam(ByVal attributes() As Attribute) As PropertyDescriptorCollection
            globalizedProps = New PropertyDescriptorCollection(Nothing)
            AddProp(globalizedProps, TypeDescriptor.GetProperties(Me, attributes, True))
            Return globalizedProps
        End Function

        Public Sub AddProp(ByVal collection As PropertyDescriptorCollection, ByVal props As PropertyDescriptorCollection)
            For Each pd As PropertyDescriptor In props
                collection.Add(New GlobalizedPropertyDescriptor(pd))
            Next
        End Sub

        Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
            Return DerivedClassGetProperties()
        End Function

        Public Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
            Return DerivedClassGetPropertiesParam(attributes)
        End Function

        Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
            Return TypeDescriptor.GetAttributes(Me, True)
        End Function

        Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
            Return TypeDescriptor.GetClassName(Me, True)
        End Function

        Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
            Return TypeDescriptor.GetComponentName(Me, True)
        End Function

        Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
            Return TypeDescriptor.GetConverter(Me, True)
        End Function

        Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
            Return TypeDescriptor.GetDefaultEvent(Me, True)
        End Function

        Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
            Return TypeDescriptor.GetDefaultProperty(Me, True)
        End Function

        Public Function GetEditor(ByVal editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
            Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
        End Function

        Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
            Return TypeDescriptor.GetEvents(Me, True)
        End Function

        Public Function GetEvents(ByVal attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
            Return TypeDescriptor.GetEvents(Me, attributes, True)
        End Function

        Public Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' The host's base of an object's property page: its own properties and, by proxy, those of the
    ''' object that it wraps.
    ''' </summary>
    Public Class ClassBasePropertiesObject
        Inherits GlobalizedObject

        Protected Friend m_object As Object
        Protected m_kernel As Object

        Public Sub SetObjectBase(ByVal obj As Object)
            m_object = obj
        End Sub

        Public Overridable Sub Init(ByVal kernel As Object, ByVal grid As PropertyGrid)
            m_kernel = kernel
            If grid IsNot Nothing Then grid.SelectedObject = Me
        End Sub

        Public Overrides Function DerivedClassGetPropertiesParam(ByVal attributes() As Attribute) As PropertyDescriptorCollection
            MyBase.DerivedClassGetPropertiesParam(attributes)
            If m_object IsNot Nothing Then
                For Each pd As PropertyDescriptor In TypeDescriptor.GetProperties(m_object, attributes)
                    If globalizedProps.Find(pd.Name, False) Is Nothing Then globalizedProps.Add(WrapObjectProperty(pd))
                Next
            End If
            Return globalizedProps
        End Function

        ''' <summary>The descriptor under which a property of the wrapped object is shown.</summary>
        Protected Overridable Function WrapObjectProperty(ByVal pd As PropertyDescriptor) As PropertyDescriptor
            Return New GlobalizedPropertyDescriptor(pd)
        End Function

        Public Property Maximize As Boolean

        Public ReadOnly Property Width As Integer
            Get
                If m_object Is Nothing Then Return 0
                Return m_object.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                If m_object Is Nothing Then Return 0
                Return m_object.Height
            End Get
        End Property

        Public Property Link As CLink
        Public Property ToolTip As String = ""
        Public Property RollOver As String = ""
        Public Property Event_Action As String = ""
    End Class

End Namespace
