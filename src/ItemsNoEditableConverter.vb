Imports System.ComponentModel

Public Class ItemsNoEditableConverter

    Inherits StringConverter


    ''' <summary>
    ''' Returning False means the property grid offers no drop-down list, only a plain text box.
    ''' </summary>
    Public Overrides Function GetStandardValuesSupported(ByVal context As _
        ITypeDescriptorContext) As Boolean
        Return False
    End Function

    Public Overrides Function GetStandardValuesExclusive(ByVal context _
        As ITypeDescriptorContext) As Boolean
        ' Prevent the user from filling the drop down with values other
        ' than those in the list
        Return True
    End Function

End Class
