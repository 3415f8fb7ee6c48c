' Plain stand-in for the host's kernel library (namespace LMHypKernelWrp11). The website builder's
' kernel can't be had; this keeps the state that the plug-in reads and records what it reports.
Namespace LMHypKernelWrp11

    Public Class CLMKernel
        ''' <summary>The open site's folder; it ends with a separator.</summary>
        Public ScnPath As String = ""
        Public ForceSave As Boolean
        Public Language As String = "en-US"
        Public RegKeyBase As String = "Software\MenuSystemHost\"
        Public Gadgets As New Dictionary(Of Integer, String)
        Public SceneHandle As Integer = 1
        Public UndoCount As Integer
        Public PropertyChanges As New List(Of String)
        Public SizeChanges As New List(Of String)

        ''' <summary>Raised after each ReflectPropertyChange or ReflectSizeChange.</summary>
        Public Event Reflected(ByVal name As String)

        Public Sub GetRegKeyBase(ByRef key As String)
            key = RegKeyBase
        End Sub

        Public Sub GetAppliactionLanguage(ByRef lang As String)
            lang = Language
        End Sub

        Public Sub GetListGadget(ByRef ids() As Integer, ByRef names() As String)
            ids = Gadgets.Keys.ToArray()
            names = Gadgets.Values.ToArray()
        End Sub

        Public Sub GetObjectWrapped(ByRef handle As Integer)
            handle = SceneHandle
        End Sub

        Public Sub PushUndoModifyObject(ByVal obj As Object, ByVal b As Boolean)
            UndoCount += 1
        End Sub

        Public Sub ReflectPropertyChange(ByVal name As String)
            PropertyChanges.Add(name)
            RaiseEvent Reflected(name)
        End Sub

        Public Sub ReflectSizeChange(ByVal name As String)
            SizeChanges.Add(name)
            RaiseEvent Reflected(name)
        End Sub
    End Class

    ''' <summary>A link: the page, file or address it goes to, its parameter and its gadget.</summary>
    Public Class CLMBranch
        Public LinkTo As String = ""
        Public Parameter As String = ""
        Public GadgetID As Integer

        Public Sub CopyTo(ByVal target As CLMBranch)
            target.LinkTo = LinkTo
            target.Parameter = Parameter
            target.GadgetID = GadgetID
        End Sub
    End Class

End Namespace
