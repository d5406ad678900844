' Stand-in for the CAD system's document reader, a third-party library that no package registry
' serves here and that cannot be had on this machine. Written only from how src/ctlComponent.vb
' calls it. It reads nothing: it finds no configurations, no custom properties and no preview.
' The namespace is spelled swDocManger (sic), as the calling code spells it.

Imports System.Collections
Imports System.Drawing

Namespace swDocManger

    Public NotInheritable Class clsSWDocument

        Public Shared ReadOnly Instance As New clsSWDocument()

        Private Sub New()
        End Sub

        ''' <summary>Adds the part's configuration names to configNames. Finds none here: leaves
        ''' the list as it is and returns False.</summary>
        Public Function GetPartConfigNames(ByVal partFileName As String, ByRef configNames As ArrayList) As Boolean
            Return False
        End Function

        ''' <summary>Returns one value per asked property name, by the same index. Reads none here:
        ''' every value is an empty string.</summary>
        Public Function GetCustomPropertiesAsString(ByVal fileName As String, ByVal propertyNames As String(),
                                                    ByVal configName As String) As String()
            If propertyNames Is Nothing Then Return New String() {}
            Dim values(propertyNames.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                values(i) = ""
            Next
            Return values
        End Function

        ''' <summary>Returns the part's preview picture and sets found. Has none here: found is
        ''' False and the result is Nothing.</summary>
        Public Function GetPreviewBitmap(ByVal fileName As String, ByVal configName As String,
                                         ByRef found As Boolean) As Bitmap
            found = False
            Return Nothing
        End Function

    End Class

End Namespace
