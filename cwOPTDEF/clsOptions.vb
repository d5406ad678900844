Option Strict On
Imports System.IO
Imports System.Reflection

''' <summary>
''' Display units as ctlBoard names them. Value 1 is thou in every panel.
''' </summary>
Public Enum enmDisplayUnits
   METRIC = 0
   ENG = 1
End Enum

''' <summary>
''' Display units as ctlText names them: mm (0) and Thou (1).
''' </summary>
Public Enum enumDisplayUnits
   mm = 0
   Thou = 1
End Enum

''' <summary>
''' Entry point to the options. Instance is typed clsOptionsData, because a CurrentLanguage member
''' on clsOptions itself would clash with clsLanguage.CurrentLanguage where both are imported.
''' </summary>
Public Class clsOptions
   ''' <summary>
   ''' 1 is thou, the same value as enmDisplayUnits.ENG and enumDisplayUnits.Thou.
   ''' </summary>
   Public Enum SizeUnit_enum
      English = 0
      Metric = 1
   End Enum

   Private Shared objInstance As clsOptionsData

   ''' <summary>
   ''' The options, read from the settings file on first use; defaults stay where the file is
   ''' missing or has no line for an option.
   ''' </summary>
   Public Shared ReadOnly Property Instance As clsOptionsData
      Get
         If objInstance Is Nothing Then objInstance = clsOptionsData.Load(clsOptionsData.SettingsFile)
         Return objInstance
      End Get
   End Property
End Class

''' <summary>
''' The option values. The settings file is plain text, one "Name=Value" line per option; a
''' geometry colour is "Colour.flag.type=r,g,b,a" and a thermal property definition is
''' "Thermal=name|key|tag|default|type".
''' </summary>
Public Class clsOptionsData
   Public Property CurrentLanguage As Integer = 0
   Public Property DisplayUnits As clsOptions.SizeUnit_enum = clsOptions.SizeUnit_enum.English
   Public Property AppName As String = "ECAD-MCAD"
   Public Property ShowLibraryOffsets As Boolean = False
   Public Property ThermalSetComponentProperties As Boolean = False
   Public Property IsSwXDotWorks As Boolean = False
   Public Property MoveComponents As Boolean = True
   Public Property Orientation As Integer = 1
   Public Property LastLibraryFolder As String = ""
   Public Property ComponentPath As String = ""

   ''' <summary>
   ''' Thermal property definitions, each five texts: name, key, tag, default value and type.
   ''' </summary>
   Public ThermalProperties As New List(Of String())

   Private Colours As New Dictionary(Of String, Byte())

   Friend Shared ReadOnly Property SettingsFile As String
      Get
         Return Path.Combine(Path.GetDirectoryName(GetType(clsOptionsData).Assembly.Location), "cwOptions.txt")
      End Get
   End Property

   Friend Shared Function Load(ByVal fileName As String) As clsOptionsData
      Dim objData As New clsOptionsData
      If Not File.Exists(fileName) Then Return objData
      For Each strLine As String In File.ReadAllLines(fileName)
         Dim nPos As Integer = strLine.IndexOf("="c)
         If nPos < 1 Then Continue For
         Dim strName As String = strLine.Substring(0, nPos)
         Dim strValue As String = strLine.Substring(nPos + 1)
         If strName = "Thermal" Then
            objData.ThermalProperties.Add(strValue.Split("|"c))
         ElseIf strName.StartsWith("Colour.") Then
            objData.Colours(strName.Substring(7)) = Array.ConvertAll(strValue.Split(","c), Function(s) Byte.Parse(s))
         Else
            Dim objProp As PropertyInfo = GetType(clsOptionsData).GetProperty(strName)
            If objProp Is Nothing Then Continue For
            If objProp.PropertyType.IsEnum Then
               objProp.SetValue(objData, [Enum].Parse(objProp.PropertyType, strValue), Nothing)
            Else
               objProp.SetValue(objData, Convert.ChangeType(strValue, objProp.PropertyType, Globalization.CultureInfo.InvariantCulture), Nothing)
            End If
         End If
      Next
      Return objData
   End Function

   ''' <summary>
   ''' Writes every option to the settings file.
   ''' </summary>
   Public Sub Save()
      Dim lines As New List(Of String)
      For Each objProp As PropertyInfo In GetType(clsOptionsData).GetProperties()
         lines.Add(objProp.Name & "=" & Convert.ToString(objProp.GetValue(Me, Nothing), Globalization.CultureInfo.InvariantCulture))
      Next
      For Each objColour As KeyValuePair(Of String, Byte()) In Colours
         lines.Add("Colour." & objColour.Key & "=" & String.Join(",", objColour.Value))
      Next
      For Each definition As String() In ThermalProperties
         lines.Add("Thermal=" & String.Join("|", definition))
      Next
      File.WriteAllLines(SettingsFile, lines)
   End Sub

   ''' <summary>
   ''' Fills the five arrays, by the same index, from the thermal property definitions. The flag
   ''' does not change which definitions are returned.
   ''' </summary>
   Public Sub GetThermalPropertyOptions(ByVal flag As Boolean, ByRef propNames As String(), ByRef propKeys As String(), ByRef propTags As String(), ByRef propDefaultValues As String(), ByRef propTypes As String())
      propNames = ThermalProperties.Select(Function(d) d(0)).ToArray()
      propKeys = ThermalProperties.Select(Function(d) d(1)).ToArray()
      propTags = ThermalProperties.Select(Function(d) d(2)).ToArray()
      propDefaultValues = ThermalProperties.Select(Function(d) d(3)).ToArray()
      propTypes = ThermalProperties.Select(Function(d) d(4)).ToArray()
   End Sub

   ''' <summary>
   ''' The colour last stored for this flag and type; opaque grey when none was stored.
   ''' </summary>
   Public Sub GetGeometryColour(ByVal flag As Boolean, ByVal type As cwUDTDEF.clsBaseComponent.ComponentType, ByRef red As Byte, ByRef blue As Byte, ByRef green As Byte, ByRef alpha As Byte)
      Dim colour As Byte() = Nothing
      If Not Colours.TryGetValue(flag & "." & type, colour) Then colour = New Byte() {128, 128, 128, 255}
      red = colour(0)
      green = colour(1)
      blue = colour(2)
      alpha = colour(3)
   End Sub

   Public Sub SetGeometryColour(ByVal flag As Boolean, ByVal type As cwUDTDEF.clsBaseComponent.ComponentType, ByVal red As Byte, ByVal blue As Byte, ByVal green As Byte, ByVal alpha As Byte)
      Colours(flag & "." & type) = New Byte() {red, green, blue, alpha}
   End Sub
End Class
