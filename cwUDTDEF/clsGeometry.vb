''' <summary>
''' The solid of an item: its extrusions, each a profile pushed from zMin to zMax.
''' </summary>
Public Class clsBaseGeometry
   Public Extrusions As clsExtrusion() = {}
   Public Xpos As Double
   Public Ypos As Double
   Public Zpos As Double
   Public Rotation As Double

   Public ReadOnly Property nExtrusions As Integer
      Get
         Return Extrusions.Length
      End Get
   End Property

   ''' <summary>
   ''' From the lowest to the highest z of all extrusions but cuts (kcHole), read from them each
   ''' time: a cutout adds no height.
   ''' </summary>
   Public ReadOnly Property Height As Double
      Get
         Dim objSolids As clsExtrusion() = Extrusions.Where(Function(e) e.ExtrudeType <> clsExtrusion.enmExtrudeType.kcHole).ToArray()
         If objSolids.Length = 0 Then Return 0
         Return objSolids.Max(Function(e) Math.Max(e.zMin, e.zMax)) - objSolids.Min(Function(e) Math.Min(e.zMin, e.zMax))
      End Get
   End Property

   Public Sub AddExtrusion()
      Dim objExtrusion As New clsExtrusion
      If nExtrusions > 0 Then objExtrusion.Model = Extrusions(0).Model
      Extrusions = Extrusions.Concat({objExtrusion}).ToArray()
   End Sub

   Friend Function Copy() As clsBaseGeometry
      Dim objCopy As clsBaseGeometry = DirectCast(MemberwiseClone(), clsBaseGeometry)
      objCopy.Extrusions = Extrusions.Select(Function(e) e.Copy()).ToArray()
      Return objCopy
   End Function
End Class

Public Class clsLineSegment
   Public Diameter As Double

   Friend Function Copy() As clsLineSegment
      Return DirectCast(MemberwiseClone(), clsLineSegment)
   End Function
End Class

''' <summary>
''' One extrusion. For a layer-relative definition z is the named layer's top (above-layer) or
''' bottom (from-layer) plus the offset, and LayerSpan spans the named layers; these are worked
''' out from the layer stack on each read. Absolute and relative definitions keep the stored z.
''' </summary>
Public Class clsExtrusion
   Public Enum enmZdefinition
      ZdefInMM = 0
      ABSOLUTE = 0
      height = 0
      ZdefIsTop = 1
      ABOVELAYER = 1
      layer = 1
      ZdefIsBottom = 2
      FROMLAYER = 2
      datumLayer = 2
      Relative = 3
      LayerSpan = 4
   End Enum

   Public Enum enmExtrudeType
      solid = 0
      kcHole = 1
      ACIS = 2
   End Enum

   Private dzMin As Double
   Private dzMax As Double
   Public zMinDef As enmZdefinition
   Public zMaxDef As enmZdefinition
   Public zMinLayer As Integer
   Public zMaxLayer As Integer
   Public zMinOffset As Double
   Public zMaxOffset As Double
   Public ExtrudeType As enmExtrudeType
   Public LineSegments As clsLineSegment() = {}
   Public IsFilteredOut As Boolean
   ''' <summary>
   ''' The model whose layer stack places layer-relative z values; set by clsUDTDEF.Link.
   ''' </summary>
   Friend Model As clsUDTDEF

   Public ReadOnly Property nLineSegments As Integer
      Get
         Return LineSegments.Length
      End Get
   End Property

   Public Property zMin As Double
      Get
         Return LayerZ(zMinDef, zMinLayer, zMinOffset, dzMin, False)
      End Get
      Set(ByVal value As Double)
         dzMin = value
      End Set
   End Property

   Public Property zMax As Double
      Get
         Return LayerZ(zMaxDef, zMaxLayer, zMaxOffset, dzMax, True)
      End Get
      Set(ByVal value As Double)
         dzMax = value
      End Set
   End Property

   Public ReadOnly Property Height As Double
      Get
         Return zMax - zMin
      End Get
   End Property

   Private Function LayerZ(ByVal def As enmZdefinition, ByVal nLayer As Integer, ByVal offset As Double, ByVal stored As Double, ByVal isMax As Boolean) As Double
      If Model Is Nothing OrElse nLayer < 0 OrElse nLayer >= Model.nLayers Then Return stored
      Select Case def
         Case enmZdefinition.ABOVELAYER
            Return Model.LayerZmax(nLayer) + offset
         Case enmZdefinition.FROMLAYER
            Return Model.LayerZmin(nLayer) + offset
         Case enmZdefinition.LayerSpan
            Return If(isMax, Model.LayerZmax(nLayer), Model.LayerZmin(nLayer))
         Case Else
            Return stored
      End Select
   End Function

   Friend Function Copy() As clsExtrusion
      Dim objCopy As clsExtrusion = DirectCast(MemberwiseClone(), clsExtrusion)
      objCopy.LineSegments = LineSegments.Select(Function(s) s.Copy()).ToArray()
      Return objCopy
   End Function
End Class
