''' <summary>
''' Holds the board items: holes, notes, keepouts, pads, filled areas, vias, traces, components,
''' their properties and the layers. Each item type with instances overrides Copy to build on
''' clsBaseComponent.Copy, which gives the copy its own shape, and then replaces the instance array
''' through CopyAll so the copy's instances are separate objects. A hole's position lives in its
''' first instance once it has any, and in its own fields until then. A layer learns its index by
''' looking itself up in the model set in its Model field.
''' </summary>
Public Class clsHole
   Inherits clsBaseComponent

   ''' <summary>
   ''' Names that share a value are the same value, so a test for MTG_HOLE is also true for
   ''' GUIDE_HOLE; the same holds for the other enums here with paired names.
   ''' </summary>
   Public Enum enmHoleType
      MTG_HOLE = 0
      GUIDE_HOLE = 0
      HOLE_TOOL = 1
      ASSEMBLY_HOLE = 1
      TOOL = 2
      TOOLING_HOLE = 2
      VIA = 3
      EYELET = 3
      OTHER = 4
   End Enum

   Public Enum enmHoleOwner
      ECAD = 0
      BOARD_OWNER = 0
      MCAD = 1
      COMPONENT_OWNER = 1
      UNOWNED = 2
      DOUBLE_OWNER = 2
   End Enum

   Public customName As String
   Public AssociatedInstance As clsInstance
   Public AssociatedPart As String = ""
   Public HoleType As enmHoleType
   Public HoleOwner As enmHoleOwner
   ''' <summary>
   ''' Nothing for a hole with no instance; the first instance carries the hole's position.
   ''' </summary>
   Public Instances As clsInstance()
   Private dX As Double
   Private dY As Double

   ''' <summary>
   ''' dX and dY are only read while Instances is Nothing or empty; they are not moved into an
   ''' instance added later. Example: set Xpos = 5 with no instances, then assign Instances, and
   ''' Xpos reads Instances(0).Location.Xpos, not 5.
   ''' </summary>
   Public Property Xpos As Double
      Get
         If Instances Is Nothing OrElse Instances.Length = 0 Then Return dX
         Return Instances(0).Location.Xpos
      End Get
      Set(ByVal value As Double)
         If Instances Is Nothing OrElse Instances.Length = 0 Then dX = value Else Instances(0).Location.Xpos = value
      End Set
   End Property

   Public Property Ypos As Double
      Get
         If Instances Is Nothing OrElse Instances.Length = 0 Then Return dY
         Return Instances(0).Location.Ypos
      End Get
      Set(ByVal value As Double)
         If Instances Is Nothing OrElse Instances.Length = 0 Then dY = value Else Instances(0).Location.Ypos = value
      End Set
   End Property

   Public Function CopyOf() As clsHole
      Return DirectCast(Copy(), clsHole)
   End Function

   ''' <summary>
   ''' AssociatedInstance is taken over by the memberwise clone, so it still points at the
   ''' original's instance, while Instances becomes new copies; an Instances of Nothing stays
   ''' Nothing.
   ''' </summary>
   Friend Overrides Function Copy() As clsBaseComponent
      Dim objCopy As clsHole = DirectCast(MyBase.Copy(), clsHole)
      objCopy.Instances = CopyAll(Instances)
      Return objCopy
   End Function
End Class

Public Class clsNote
   Inherits clsBaseComponent

   Public Text As String = ""
   Public Font As String = ""
   Public Xpos As Double
   Public Ypos As Double
   Public Height As Double

   Public Function CopyOf() As clsNote
      Return DirectCast(Copy(), clsNote)
   End Function
End Class

Public Class clsKeepout
   Inherits clsBaseComponent

   Public Enum KeepoutOwner
      UNOWNED = 0
      ECADOWNED = 1
      kcBoardBOTTOM = 1
      MCADOWNED = 2
      kcBoardTOP = 2
   End Enum

   Public Enum RoutingLayers
      Both = 0
      kcINNER_LAYER = 0
      NonMetalized = 1
      kcTOP_LAYER = 1
      OutOfBoards = 2
      kcALL_LAYERS = 2
      FrontSurface = 3
      kcBOTTOM_LAYER = 3
      BackSurface = 4
   End Enum

   Public Type As ComponentType
   Public Owner As KeepoutOwner
   Public RoutingLayerType As RoutingLayers
   Public OnTop As Boolean = True
   Public Instances As clsInstance()

   ''' <summary>
   ''' Cut extrusions (kcHole) are left out by Shape.Height, so a keepout with only cuts reads 0.
   ''' </summary>
   Public ReadOnly Property Height As Double
      Get
         Return Shape.Height
      End Get
   End Property

   Public Function CopyNoSerialize() As clsKeepout
      Return DirectCast(Copy(), clsKeepout)
   End Function

   ''' <summary>
   ''' The copied instances keep the parentComponent they had, because only clsComponent.Copy resets
   ''' it.
   ''' </summary>
   Friend Overrides Function Copy() As clsBaseComponent
      Dim objCopy As clsKeepout = DirectCast(MyBase.Copy(), clsKeepout)
      objCopy.Instances = CopyAll(Instances)
      Return objCopy
   End Function
End Class

Public Class clsPad
   Inherits clsBaseComponent

   ''' <summary>
   ''' The pad's use; the second names are the shape names the group list shows for the same value.
   ''' </summary>
   Public Enum enmPadType
      Unspecified = 0
      Bondwire = 1
      cwCircular = 1
      Connector = 2
      cwOctagonal = 2
      Pin = 3
      cwOval = 3
      Test = 4
      cwRectangular = 4
      Via = 5
      cwSlot = 5
   End Enum

   Public PadType As enmPadType
   Public AssPinID As String = ""
   Public IsTestpoint As Boolean

   Public Function CopyOf() As clsPad
      Return DirectCast(Copy(), clsPad)
   End Function
End Class

Public Class clsFilledArea
   Inherits clsBaseComponent
End Class

Public Class clsVia
   Inherits clsBaseComponent

   Public Xpos As Double
   Public Ypos As Double

   Public Function CopyOf() As clsVia
      Return DirectCast(Copy(), clsVia)
   End Function

   ''' <summary>
   ''' Gives the same result as CopyOf; both go through Copy.
   ''' </summary>
   Public Function CopyNoSerialise() As clsVia
      Return DirectCast(Copy(), clsVia)
   End Function
End Class

Public Class clsTrace
   Inherits clsBaseComponent

   Public Function CopyOf() As clsTrace
      Return DirectCast(Copy(), clsTrace)
   End Function
End Class

Public Class clsProperty
   Public Name As String = ""
   Public Value As String = ""
End Class

Public Class clsComponent
   Inherits clsBaseComponent

   Public PartNumber As String = ""
   Public DeviceClass As String = ""
   Public Type As ComponentType = ComponentType.eComponent
   Public Buildstatus As enmBuildStatus
   Public CADPath As String = ""
   Public CADConfig As String = ""
   Public RefDesPrefix As String = ""
   Public swDocID As String = ""
   Public ID As String = ""
   ''' <summary>
   ''' 1 to 6; 0 when none is set.
   ''' </summary>
   Public Orientation As Byte
   Public Instances As clsInstance() = {}
   Public Properties As clsProperty() = {}
   Public ConfigNames As New List(Of String)
   Public ConfigValues As New List(Of String)

   Public ReadOnly Property nInstances As Integer
      Get
         Return Instances.Length
      End Get
   End Property

   Public ReadOnly Property nProperties As Integer
      Get
         Return Properties.Length
      End Get
   End Property

   ''' <summary>
   ''' Read from the shape; setting it moves the top of the first extrusion.
   ''' </summary>
   Public Property Height As Double
      Get
         Return Shape.Height
      End Get
      Set(ByVal value As Double)
         ' A shape without extrusions gets one first, so the set always has a first extrusion to
         ' move. Example: zMin 1.5 and value 2 store zMax 3.5. Only the stored top changes: if the
         ' first extrusion's zMaxDef is layer-relative and its model has that layer, zMax is read
         ' from the layer stack instead and ignores this value. The getter also spans every
         ' non-cut extrusion, so it need not give back value.
         If Shape.nExtrusions = 0 Then Shape.AddExtrusion()
         Shape.Extrusions(0).zMax = Shape.Extrusions(0).zMin + value
      End Set
   End Property

   ''' <summary>
   ''' The file name of the component's part, without its folder.
   ''' </summary>
   Public Function FileName() As String
      Return IO.Path.GetFileName(CADPath)
   End Function

   ''' <summary>
   ''' Returns the first property with that name. When none matches, found is False and the result
   ''' is Nothing, so callers should test found before using the result.
   ''' </summary>
   Public Function GetPropertyByName(ByVal name As String, ByRef found As Boolean) As clsProperty
      Dim objProp As clsProperty = Properties.FirstOrDefault(Function(p) p.Name = name)
      found = objProp IsNot Nothing
      Return objProp
   End Function

   Public Sub AddProperty(ByVal name As String, ByVal value As String)
      ' Names are not checked for repeats, and GetPropertyByName only finds the first one, so a
      ' second property with the same name stays hidden from it.
      Properties = Properties.Concat({New clsProperty With {.Name = name, .Value = value}}).ToArray()
   End Sub

   Public Function CopyNoSerialise() As clsComponent
      Return DirectCast(Copy(), clsComponent)
   End Function

   ''' <summary>
   ''' The copy's instances are its own and name the copy as their parent.
   ''' </summary>
   Friend Overrides Function Copy() As clsBaseComponent
      Dim objCopy As clsComponent = DirectCast(MyBase.Copy(), clsComponent)
      objCopy.Instances = CopyAll(Instances)
      For Each objInstance As clsInstance In objCopy.Instances
         objInstance.parentComponent = objCopy
      Next
      ' Properties are new objects, so editing a value on the copy leaves the original unchanged;
      ' the config lists are new lists holding the same strings.
      objCopy.Properties = Properties.Select(Function(p) New clsProperty With {.Name = p.Name, .Value = p.Value}).ToArray()
      objCopy.ConfigNames = New List(Of String)(ConfigNames)
      objCopy.ConfigValues = New List(Of String)(ConfigValues)
      Return objCopy
   End Function
End Class

Public Class clsLayer
   Public Enum layerType
      Informational = 0
      Included = 1
      kElectrical = 1
      Excluded = 2
      kNonElectrical = 2
   End Enum

   Public name As String = ""
   Public material As String = ""
   Public type As layerType
   Public visible As Boolean = True
   Public height As Double
   Friend Model As clsUDTDEF

   ''' <summary>
   ''' The layer's position in the model's Layers.
   ''' </summary>
   Public ReadOnly Property index As Integer
      Get
         ' An unlinked layer reports -1. clsLayer does not override Equals, so IndexOf finds this
         ' exact object, not a layer with the same name.
         If Model Is Nothing Then Return -1
         Return Model.Layers.IndexOf(Me)
      End Get
   End Property

   Public Function CopyOf() As clsLayer
      ' The clone keeps Model but is not in that model's Layers, so its index reads -1 until it is
      ' added there.
      Return DirectCast(MemberwiseClone(), clsLayer)
   End Function
End Class
