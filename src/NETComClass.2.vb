Option Explicit On
Imports System.ComponentModel

<ComClass(NETComClass.ClassId, NETComClass.InterfaceId, NETComClass.EventsId)> _
Public Class NETComClass
    Inherits LMWebCreatorKernelRes11.ClassBasePropertiesObject
    ''' <summary>
    ''' These COM identifiers must stay fixed, since changing them breaks clients registered against
    ''' them.
    ''' </summary>
    Public Const ClassId As String = "71006122-8F09-4C53-A2BC-32DABB33AA95"
    Public Const InterfaceId As String = "49E97674-FFD6-4EAE-9F2B-94E8234F3B40"
    Public Const EventsId As String = "B7E42F9C-3CC1-4A5E-9A49-71E72EC138D3"

    Public Class MenuSystemPropPropertyDescriptor
        Inherits LMWebCreatorKernelRes11.GlobalizedPropertyDescriptor

        Public Sub New(ByRef basePropertyDescriptor As PropertyDescriptor, ByVal menusystem As LMHypMenuSystemWRP11.CLMMenuSystem)
            MyBase.New(basePropertyDescriptor)
            m_menusystem = menusystem
        End Sub

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Select Case basePropertyDescriptor.Name
                    Case "FrameColor" : If m_menusystem.frameStyle = 0 Then Return True
                    ' Frame width is editable only for style 1, while frame colour stays editable
                    ' for every non-zero style.
                    Case "FrameWidth" : If m_menusystem.frameStyle <> 1 Then Return True
                    Case "DimRootWidth" : If m_menusystem.sizingRoot <> 1 Then Return True
                    Case "DimRootHeight" : If m_menusystem.sizingRoot <> 1 Then Return True
                    Case "DimSubWidth" : If m_menusystem.sizingSub <> 1 Then Return True
                    Case "DimSubHeight" : If m_menusystem.sizingSub <> 1 Then Return True
                End Select
                ' A match can only force read-only; when a setting is relevant, the base
                ' descriptor's rule still decides.
                Return MyBase.IsReadOnly

            End Get
        End Property
    End Class


End Class
