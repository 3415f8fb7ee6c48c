' Plain stand-in for the host's menu-system library (namespace LMHypMenuSystemWRP11). It keeps a
' menu's items in order and saves its template as XML; the host's renderer is not rebuilt.
Imports System.IO
Imports System.Runtime.Serialization
Imports LMHypKernelWrp11

Namespace LMHypMenuSystemWRP11

    Public Class CLMMenuSystem
        Private m_kernel As CLMKernel
        Private m_template As New CLMMenuTemplate
        Private m_items As New List(Of CLMMenuSystemItem)

        Public Sub New(ByVal kernel As CLMKernel)
            m_kernel = kernel
        End Sub

        Public Property ObjectName As String = ""
        Public Property frameStyle As Integer
        Public Property sizingRoot As Integer
        Public Property sizingSub As Integer
        Public Property FrameColor As String = "#000000"
        Public Property FrameWidth As Integer = 1
        Public Property DimRootWidth As Integer = 100
        Public Property DimRootHeight As Integer = 20
        Public Property DimSubWidth As Integer = 100
        Public Property DimSubHeight As Integer = 20
        Public Property Width As Integer
        Public Property Height As Integer

        Public Sub GetKernel(ByRef k As CLMKernel)
            k = m_kernel
        End Sub

        Public Sub GetTemplate(ByRef t As CLMMenuTemplate)
            t = m_template
        End Sub

        ''' <summary>Reads a template file into the menu's own template object.</summary>
        Public Sub LoadTemplate(ByVal filename As String)
            m_template.Load(filename)
        End Sub

        Public Sub GetMenuSystemItemsCount(ByRef n As Integer)
            n = m_items.Count
        End Sub

        Public Sub GetMenuSystemItem(ByVal i As Integer, ByRef item As CLMMenuSystemItem)
            item = m_items(i)
        End Sub

        Public Sub AppendMenuSystemItem(ByRef item As CLMMenuSystemItem)
            item = New CLMMenuSystemItem
            m_items.Add(item)
        End Sub

        Public Sub RemoveMenuSystemItem(ByVal i As Integer)
            m_items.RemoveAt(i)
        End Sub

        ''' <summary>The top-level items stand in one row of root cells.</summary>
        Public Sub RecalcWH()
            Width = m_items.Where(Function(mi) mi.Indentation = 0).Count() * DimRootWidth
            Height = DimRootHeight
        End Sub
    End Class

    Public Class CLMMenuSystemItem
        Public CaptionNormal As String = ""
        Public LogicalName As String = ""
        Public Indentation As Integer
        ''' <summary>1 for the first item of its level, 2 for the last, 0 between.</summary>
        Public RelPos As Integer
        Private m_branch As New CLMBranch

        Public Sub GetBranch(ByRef b As CLMBranch)
            b = m_branch
        End Sub
    End Class

    <DataContract(Namespace:="")> Public Class CLMMenuTemplate
        <DataMember> Public TemplateName As String = ""
        Public TemplateFilename As String = ""
        <DataMember> Private m_itemStyle As New CLMItemSubStyle
        <DataMember> Private m_rollOverStyle As New CLMItemSubStyle

        Public Sub GetItemStyles(ByRef itemStyle As CLMItemSubStyle, ByRef rollOverStyle As CLMItemSubStyle)
            itemStyle = m_itemStyle
            rollOverStyle = m_rollOverStyle
        End Sub

        Public Sub SaveToDisk(ByVal sceneHandle As Integer)
            Using f As New FileStream(TemplateFilename, FileMode.Create)
                Dim w As New DataContractSerializer(GetType(CLMMenuTemplate))
                w.WriteObject(f, Me)
            End Using
        End Sub

        Friend Sub Load(ByVal filename As String)
            Dim t As CLMMenuTemplate
            Using f As New FileStream(filename, FileMode.Open, FileAccess.Read)
                t = CType(New DataContractSerializer(GetType(CLMMenuTemplate)).ReadObject(f), CLMMenuTemplate)
            End Using
            TemplateName = t.TemplateName
            TemplateFilename = filename
            m_itemStyle = t.m_itemStyle
            m_rollOverStyle = t.m_rollOverStyle
        End Sub
    End Class

    ''' <summary>
    ''' One look of an item: font (as the 14 fields of a LOGFONT), colours, border, and three
    ''' background images (0 main, 1 first, 2 last), each with its masks.
    ''' </summary>
    <DataContract(Namespace:="")> Public Class CLMItemSubStyle
        <DataMember> Public useFont As Boolean = True
        <DataMember> Public useBack As Boolean = True
        <DataMember> Public useBorder As Boolean = True
        <DataMember> Public alignment As Integer
        <DataMember> Public textColor As String = "#000000"
        <DataMember> Public backColor As String = "#FFFFFF"
        <DataMember> Public borderColor As String = "#000000"
        <DataMember> Public borderWidth As Integer
        <DataMember> Private m_fontInts() As Integer = {-13, 0, 0, 0, 400}
        <DataMember> Private m_fontBytes() As Byte = {0, 0, 0, 1, 0, 0, 0, 0}
        <DataMember> Private m_faceName As String = "DejaVu Sans"
        <DataMember> Private m_backImages() As String = {"", "", ""}
        <DataMember> Private m_masks() As List(Of String()) = {New List(Of String()), New List(Of String()), New List(Of String())}

        Public Sub GetFont(ByRef height As Integer, ByRef width As Integer, ByRef escapement As Integer, ByRef orientation As Integer, ByRef weight As Integer,
                           ByRef italic As Byte, ByRef underline As Byte, ByRef strikeOut As Byte, ByRef charSet As Byte, ByRef outPrecision As Byte,
                           ByRef clipPrecision As Byte, ByRef quality As Byte, ByRef pitchAndFamily As Byte, ByRef faceName As String)
            height = m_fontInts(0) : width = m_fontInts(1) : escapement = m_fontInts(2) : orientation = m_fontInts(3) : weight = m_fontInts(4)
            italic = m_fontBytes(0) : underline = m_fontBytes(1) : strikeOut = m_fontBytes(2) : charSet = m_fontBytes(3)
            outPrecision = m_fontBytes(4) : clipPrecision = m_fontBytes(5) : quality = m_fontBytes(6) : pitchAndFamily = m_fontBytes(7)
            faceName = m_faceName
        End Sub

        Public Sub SetFont(ByRef height As Integer, ByRef width As Integer, ByRef escapement As Integer, ByRef orientation As Integer, ByRef weight As Integer,
                           ByRef italic As Byte, ByRef underline As Byte, ByRef strikeOut As Byte, ByRef charSet As Byte, ByRef outPrecision As Byte,
                           ByRef clipPrecision As Byte, ByRef quality As Byte, ByRef pitchAndFamily As Byte, ByRef faceName As String)
            m_fontInts = {height, width, escapement, orientation, weight}
            m_fontBytes = {italic, underline, strikeOut, charSet, outPrecision, clipPrecision, quality, pitchAndFamily}
            m_faceName = faceName
        End Sub

        Public Function GetBackImage(ByVal slot As Integer) As String
            Return m_backImages(slot)
        End Function

        Public Sub SetBackImage(ByVal slot As Integer, ByVal path As String)
            m_backImages(slot) = path
        End Sub

        Public Sub GetNMasks(ByVal slot As Integer, ByRef n As Integer)
            n = m_masks(slot).Count
        End Sub

        Public Sub GetMask(ByVal slot As Integer, ByVal index As Integer, ByRef path As String, ByRef name As String)
            name = m_masks(slot)(index)(0)
            path = m_masks(slot)(index)(1)
        End Sub

        Public Sub AddMask(ByVal slot As Integer, ByVal name As String, ByVal path As String)
            m_masks(slot).Add(New String() {name, path})
        End Sub

        Public Sub ClearMasks(ByVal slot As Integer)
            m_masks(slot).Clear()
        End Sub
    End Class

End Namespace
