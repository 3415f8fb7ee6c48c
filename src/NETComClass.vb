' Exposes a menu system object to COM callers and to a WinForms PropertyGrid, building on
' ClassBasePropertiesObject. SetObject hands the object to the base class, and Init passes the
' kernel and grid through. Inherited members the grid should not edit are shadowed as read-only,
' or hidden with Browsable(False). WrapObjectProperty gives each object property a
' MenuSystemPropPropertyDescriptor, which locks frame and sizing settings according to the menu's
' current style values. ModifyDialog edits the same menu system in a modal FormMenuSystem2 and
' reports whether the user confirmed.
Imports System.Reflection

Imports LMNETRes11

Imports LMWebCreatorKernelRes11

Imports LMHypKernelWrp11
Imports LMHypMenuSystemWRP11

Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.Design

''' <summary>
''' The three GUIDs repeat ClassId, InterfaceId and EventsId below, so the attribute and the
''' constants must be changed together to keep the COM identity consistent.
''' </summary>
<Microsoft.VisualBasic.ComClass("71006122-8F09-4C53-A2BC-32DABB33AA95", "49E97674-FFD6-4EAE-9F2B-94E8234F3B40", "B7E42F9C-3CC1-4A5E-9A49-71E72EC138D3")> Public Class NETComClass
    Inherits ClassBasePropertiesObject

#Region "COM GUIDs"
    Public Const ClassId As String = "71006122-8F09-4C53-A2BC-32DABB33AA95"
    Public Const InterfaceId As String = "49E97674-FFD6-4EAE-9F2B-94E8234F3B40"
    Public Const EventsId As String = "B7E42F9C-3CC1-4A5E-9A49-71E72EC138D3"
#End Region

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Hidden from the grid; the empty Get returns Nothing and the Set discards the value.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property Delai_App() As String
        Get

        End Get
        Set(ByVal value As String)

        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property Delai_DisApp() As String
        Get

        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Overloads adds this signature alongside any base SetObject; the result is True whatever
    ''' SetObjectBase does with the object, unless it throws.
    ''' </summary>
    Public Overloads Function SetObject(ByRef obj As System.Object) As Boolean
        SetObjectBase(obj)
        SetObject = True
    End Function


    Public Overrides Sub Init(ByVal _kernel As Object, ByVal _propertygrid As PropertyGrid)
        MyBase.Init(_kernel, _propertygrid)
    End Sub

    ''' <summary>
    ''' The menu system's own settings are shown through MenuSystemPropPropertyDescriptor, which
    ''' makes those that its frame and sizing styles leave unused read-only.
    ''' </summary>
    Protected Overrides Function WrapObjectProperty(ByVal pd As PropertyDescriptor) As PropertyDescriptor
        Return New MenuSystemPropPropertyDescriptor(pd, m_object)
    End Function

    ''' <summary>
    ''' Converts "cht-TW" to the standard "zh-TW" culture name before the form uses it; any other
    ''' language string is passed through unchanged.
    ''' </summary>
    Public Function ModifyDialog(ByRef menusystemparam As System.Object, ByVal lang As String) As Boolean
        If lang = "cht-TW" Then
            lang = "zh-TW"
        End If

        Dim menusystem As CLMMenuSystem
        ' Implicit conversion: an argument that is not a CLMMenuSystem fails here before any form
        ' is created.
        menusystem = menusystemparam

        Dim formmnu As FormMenuSystem2 = New FormMenuSystem2(menusystem, lang)
        ' Writes the converted reference back to the ByRef argument, so the caller's variable
        ' holds the same menu system object the form was given.
        menusystemparam = menusystem

        ModifyDialog = False

        ' Returns True only when the dialog closes with OK; Cancel or closing the window leaves
        ' False.
        If formmnu.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ModifyDialog = True
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is released here for
        ' both outcomes.
        formmnu.Dispose()
    End Function

    ''' <summary>
    ''' Shadows the inherited Maximize with a getter only, so it cannot be set through this type,
    ''' and hides it from the grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property Maximize() As Boolean
        Get
            Maximize = MyBase.Maximize
        End Get
    End Property

    ''' <summary>
    ''' Width and Height appear in the dimensions category but are read-only here, since only
    ''' getters are declared.
    ''' </summary>
    <GlobalizedCategoryAttribute("CAT_DIMENSIONS")> _
    Public Shadows ReadOnly Property Width() As Integer
        Get
            Width = MyBase.Width
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Effect() As String
        Get

        End Get
    End Property

    <GlobalizedCategoryAttribute("CAT_DIMENSIONS")> _
    Public Shadows ReadOnly Property Height() As Integer
        Get
            Height = MyBase.Height
        End Get
    End Property

    ''' <summary>
    ''' Shown in the grid as an expandable node; it keeps the owning class, the menu system and the
    ''' kernel for property handling.
    ''' </summary>
    <System.ComponentModel.TypeConverterAttribute(GetType(System.ComponentModel.ExpandableObjectConverter))> _
    Public Class CMenuSystemProps
        Inherits GlobalizedObject

        Public m_netclass As Object
        Public m_menusystem As CLMMenuSystem
        Public m_kernel As CLMKernel
        Public m_props As Object 'pour gerer l'edition dynamique du menu

        Public Sub New(ByVal netclass As Object, ByVal objet As Object, ByVal kernel As CLMKernel)
            m_netclass = netclass
            m_menusystem = objet
            m_kernel = kernel
        End Sub

        Public Overridable Property Texte() As String
            Get
                Return ""
            End Get
            Set(ByVal Value As String)

            End Set
        End Property

        <System.ComponentModel.Browsable(False)> _
        Public Overridable ReadOnly Property IsMouseOver() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.ComponentModel.Browsable(False)> _
        Public Overridable ReadOnly Property GetTexteColor() As String
            Get

            End Get
        End Property

#Region ";Permet d'assimiler les propriétés du menu par proxy derrière l'objet"

        ''' <summary>
        ''' The collection is built once and cached in globalizedProps; later calls return it even
        ''' if they pass different attributes.
        ''' </summary>
        Public Overrides Function DerivedClassGetPropertiesParam(ByVal attributes() As System.Attribute) As PropertyDescriptorCollection
            If Me.globalizedProps Is Nothing Then
                Dim props As PropertyDescriptorCollection
                props = TypeDescriptor.GetProperties(Me, attributes, True)

                globalizedProps = New PropertyDescriptorCollection(Nothing)

                Me.AddProp(globalizedProps, props)
            End If
            Return Me.globalizedProps
        End Function

        ''' <summary>
        ''' Shares the same cache as the attribute overload, so whichever is called first decides
        ''' the contents.
        ''' </summary>
        Public Overrides Function DerivedClassGetProperties() As PropertyDescriptorCollection

            If Me.globalizedProps Is Nothing Then
                ' Get the collection of properties
                Dim props As PropertyDescriptorCollection
                props = TypeDescriptor.GetProperties(Me, True)

                ' Setup the various property descriptors
                Me.globalizedProps = New PropertyDescriptorCollection(Nothing)

                Me.AddProp(globalizedProps, props)

            End If
            Return Me.globalizedProps

        End Function

#End Region

    End Class

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Link() As CLink
        Get
            Link = MyBase.Link
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ToolTip() As String
        Get
            ToolTip = MyBase.ToolTip
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property RollOver() As String
        Get
            RollOver = MyBase.RollOver
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Event_Action() As String
        Get
            Event_Action = MyBase.Event_Action
        End Get
    End Property

    ''' <summary>
    ''' Extends the globalized descriptor with read-only rules that depend on the live menu system
    ''' state.
    ''' </summary>
    Public Class MenuSystemPropPropertyDescriptor
        Inherits LMWebCreatorKernelRes11.GlobalizedPropertyDescriptor

        Private m_menusystem As LMHypMenuSystemWRP11.CLMMenuSystem

        Public Sub New(ByRef basePropertyDescriptor As PropertyDescriptor, ByVal menusystem As LMHypMenuSystemWRP11.CLMMenuSystem)
            MyBase.New(basePropertyDescriptor)
            m_menusystem = menusystem
        End Sub

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                ' Read on each query, so the lock follows the current style. For example,
                ' frameStyle 0 makes FrameColor and FrameWidth read-only, while frameStyle 1
                ' unlocks both; sizingRoot 2 locks both root dimensions. Names not listed, or
                ' rules that do not fire, fall back to the base result.
                Select Case basePropertyDescriptor.Name
                    Case "FrameColor" : If m_menusystem.frameStyle = 0 Then Return True
                    Case "FrameWidth" : If m_menusystem.frameStyle <> 1 Then Return True
                    Case "DimRootWidth" : If m_menusystem.sizingRoot <> 1 Then Return True
                    Case "DimRootHeight" : If m_menusystem.sizingRoot <> 1 Then Return True
                    Case "DimSubWidth" : If m_menusystem.sizingSub <> 1 Then Return True
                    Case "DimSubHeight" : If m_menusystem.sizingSub <> 1 Then Return True
                End Select
                Return MyBase.IsReadOnly

            End Get
        End Property
    End Class
End Class
