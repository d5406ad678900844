''' <summary>
''' What every board item shares: a name, a shape and the filter state.
''' </summary>
Public Class clsBaseComponent
   Public Enum ComponentType
      Board
      eComponent
      eMechanicalComponent
      FIDUCIAL
      Component
      Via
      Pad
      ExtrudedTrace
      ExtrudedPad
      cmpRouteKeepIn
      cmpCompKeepIn
      cmpRouteKeepOut
      cmpCompKeepOut
      cmpViaKeepOuts
      cmpTraceKeepOuts
      cmpTestPntKeepOuts
      cmpSilkKeepOuts
      cmpHoleKeepOuts
      cmpCompGroup
      cmpSoldermaskKeepOut
      cmpOtherOutline
   End Enum

   ''' <summary>
   ''' 0 builds the geometry anew, 1 takes an existing model (a library part, or the board file
   ''' named by CADPath).
   ''' </summary>
   Public Enum enmBuildStatus
      BUILDNEW = 0
      exBuilt = 0
      LIBRARY = 1
      IsQueued = 1
   End Enum

   Public Name As String = ""
   Public Shape As New clsBaseGeometry
   Private lFilteredOut As Boolean

   Public ReadOnly Property IsFilteredOut As Boolean
      Get
         Return lFilteredOut
      End Get
   End Property

   Public Sub FilterIn()
      lFilteredOut = False
   End Sub

   Public Sub FilterOut()
      lFilteredOut = True
   End Sub

   ''' <summary>
   ''' A copy of the item with its own shape; other items it refers to stay shared.
   ''' </summary>
   Friend Overridable Function Copy() As clsBaseComponent
      Dim objCopy As clsBaseComponent = DirectCast(MemberwiseClone(), clsBaseComponent)
      objCopy.Shape = Shape.Copy()
      Return objCopy
   End Function

   Friend Shared Function CopyAll(Of T As clsBaseComponent)(ByVal items As T()) As T()
      If items Is Nothing Then Return Nothing
      Return items.Select(Function(x) DirectCast(x.Copy(), T)).ToArray()
   End Function
End Class

Public Class clsLocation
   Public Xpos As Double
   Public Ypos As Double
   Public Zpos As Double
   Public Rotation As Double
   Public OnTop As Boolean = True

   ''' <summary>
   ''' Turns the point about (x, y) by angle degrees, counter-clockwise, and adds the angle to
   ''' Rotation.
   ''' </summary>
   Public Sub RotateAroundPoint(ByVal x As Double, ByVal y As Double, ByVal angle As Double)
      Dim dRad As Double = angle * Math.PI / 180
      Dim dx As Double = Xpos - x
      Dim dy As Double = Ypos - y
      Xpos = x + dx * Math.Cos(dRad) - dy * Math.Sin(dRad)
      Ypos = y + dx * Math.Sin(dRad) + dy * Math.Cos(dRad)
      Rotation += angle
   End Sub

   Friend Function Copy() As clsLocation
      Return DirectCast(MemberwiseClone(), clsLocation)
   End Function
End Class

Public Class clsInstance
   Inherits clsBaseComponent

   Public Enum InstancePlacement
      ePlaced = 0
      SURFACEMOUNT = 0
      eUnPlaced = 1
   End Enum

   Public Enum InstanceOwner
      eUnowned = 0
      eMCAD = 1
      COMPONENT_OWNER = 1
      eECAD = 2
      BOARD_OWNER = 2
   End Enum

   Public Enum InstanceChanged
      eUnchanged
      eChanged
   End Enum

   Public Enum InstanceStatus
      Unknown
      Accepted
      Rejected
   End Enum

   Public RefDes As String = ""
   Public PartNumber As String = ""
   Public parentComponent As clsComponent
   Public Placement As InstancePlacement
   Public Owner As InstanceOwner
   Public Location As New clsLocation
   ''' <summary>
   ''' The change of each location part against the previous revision.
   ''' </summary>
   Public dLocation As New clsLocation With {.OnTop = False}
   Public Changed As InstanceChanged
   Public Status As InstanceStatus
   ''' <summary>
   ''' A position in the model's Layers.
   ''' </summary>
   Public Layer As Integer
   Public InstanceHeight As Double
   Public EDMDChangeNote As String = ""
   Public EDMDResponseNote As String = ""
   ''' <summary>
   ''' Indexes into the board's PlatedHoles.
   ''' </summary>
   Public associatedHoles As Integer() = {}
   Friend Model As clsUDTDEF

   Public Property Xpos As Double
      Get
         Return Location.Xpos
      End Get
      Set(ByVal value As Double)
         Location.Xpos = value
      End Set
   End Property

   Public Property Ypos As Double
      Get
         Return Location.Ypos
      End Get
      Set(ByVal value As Double)
         Location.Ypos = value
      End Set
   End Property

   ''' <summary>
   ''' The offset from the layer surface, away from the board.
   ''' </summary>
   Public Property Zpos As Double
      Get
         Return Location.Zpos
      End Get
      Set(ByVal value As Double)
         Location.Zpos = value
      End Set
   End Property

   Public Property Rotation As Double
      Get
         Return Location.Rotation
      End Get
      Set(ByVal value As Double)
         Location.Rotation = value
      End Set
   End Property

   Public Property OnTop As Boolean
      Get
         Return Location.OnTop
      End Get
      Set(ByVal value As Boolean)
         Location.OnTop = value
      End Set
   End Property

   Public ReadOnly Property nAssocatedHoles As Integer
      Get
         Return associatedHoles.Length
      End Get
   End Property

   ''' <summary>
   ''' Absolute z: the top of the instance's layer plus the offset on the top side, the bottom of
   ''' that layer less the offset on the bottom side.
   ''' </summary>
   Public ReadOnly Property ZAbs As Double
      Get
         If Model Is Nothing OrElse Layer < 0 OrElse Layer >= Model.nLayers Then Return Zpos
         If OnTop Then Return Model.LayerZmax(Layer) + Zpos
         Return Model.LayerZmin(Layer) - Zpos
      End Get
   End Property

   Friend Overrides Function Copy() As clsBaseComponent
      Dim objCopy As clsInstance = DirectCast(MyBase.Copy(), clsInstance)
      objCopy.Location = Location.Copy()
      objCopy.dLocation = dLocation.Copy()
      objCopy.associatedHoles = DirectCast(associatedHoles.Clone(), Integer())
      Return objCopy
   End Function
End Class
