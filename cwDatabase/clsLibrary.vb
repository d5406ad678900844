Option Strict On
Imports System.IO

''' <summary>
''' The component library. Its data is a plain tab-separated file: a line
''' "Property, id, name" for each custom property and a line "Value, component id, position,
''' value" for each stored property value, where position is the 1-based position of the property.
''' </summary>
Public Class clsLibrary
   Private Shared objInstance As clsLibrary
   Private strDataFile As String = Path.Combine(Path.GetDirectoryName(GetType(clsLibrary).Assembly.Location), "Library.txt")
   Private CustomProperties As List(Of KeyValuePair(Of Integer, String))
   Private Values As Dictionary(Of String, String)

   Public Shared ReadOnly Property Instance As clsLibrary
      Get
         If objInstance Is Nothing Then objInstance = New clsLibrary
         Return objInstance
      End Get
   End Property

   ''' <summary>
   ''' The library's data file; it is read again on the next look-up after a change.
   ''' </summary>
   Public Property DataFile As String
      Get
         Return strDataFile
      End Get
      Set(ByVal value As String)
         strDataFile = value
         CustomProperties = Nothing
      End Set
   End Property

   Private Sub Load()
      If CustomProperties IsNot Nothing Then Return
      CustomProperties = New List(Of KeyValuePair(Of Integer, String))
      Values = New Dictionary(Of String, String)
      If Not File.Exists(strDataFile) Then Return
      For Each strLine As String In File.ReadAllLines(strDataFile)
         Dim fields As String() = strLine.Split(ControlChars.Tab)
         If fields(0) = "Property" AndAlso fields.Length = 3 Then
            CustomProperties.Add(New KeyValuePair(Of Integer, String)(Integer.Parse(fields(1)), fields(2)))
         ElseIf fields(0) = "Value" AndAlso fields.Length = 4 Then
            Values(fields(1) & ControlChars.Tab & fields(2)) = fields(3)
         End If
      Next
   End Sub

   ''' <summary>
   ''' The library's custom properties, as (id, name).
   ''' </summary>
   Public Function GetAllCustomProperties() As List(Of KeyValuePair(Of Integer, String))
      Load()
      Return CustomProperties
   End Function

   ''' <summary>
   ''' The value stored for a component at a 1-based property position; empty when none is.
   ''' </summary>
   Public Function GetComponentPropertiesValue(ByVal componentId As Integer, ByVal propertyIndex As Integer) As String
      Load()
      Dim strValue As String = ""
      Values.TryGetValue(componentId & ControlChars.Tab & propertyIndex, strValue)
      Return If(strValue, "")
   End Function
End Class
