''' <summary>
''' The ECAD model of one revision: its boards and the layer stack they share.
''' </summary>
Public Class clsUDTDEF
   Public Boards As New List(Of clsBoard)
   ''' <summary>
   ''' The layer stack from the top down; the bottom of the last layer is z = 0.
   ''' </summary>
   Public Layers As New List(Of clsLayer)
   Public CreationDate As String = ""

   Public ReadOnly Property nLayers As Integer
      Get
         Return Layers.Count
      End Get
   End Property

   ''' <summary>
   ''' The bottom of a layer: the heights of the layers below it added up.
   ''' </summary>
   Public Function LayerZmin(ByVal layerIndex As Integer) As Double
      Return Layers.Skip(layerIndex + 1).Sum(Function(l) l.height)
   End Function

   Public Function LayerZmax(ByVal layerIndex As Integer) As Double
      Return LayerZmin(layerIndex) + Layers(layerIndex).height
   End Function

   ''' <summary>
   ''' Points every board, layer, extrusion and instance at this model, so that their z values
   ''' are worked out from its layer stack. A host calls it after adding items to the model.
   ''' </summary>
   Public Sub Link()
      For Each objLayer As clsLayer In Layers
         objLayer.Model = Me
      Next
      For Each objBoard As clsBoard In Boards
         objBoard.Model = Me
         For Each objItem As clsBaseComponent In objBoard.AllItems()
            For Each objExtrusion As clsExtrusion In objItem.Shape.Extrusions
               objExtrusion.Model = Me
            Next
            If TypeOf objItem Is clsInstance Then DirectCast(objItem, clsInstance).Model = Me
         Next
      Next
   End Sub

   ''' <summary>
   ''' A deep copy: nothing in it is shared with this model.
   ''' </summary>
   Public Function CopyOf() As clsUDTDEF
      Dim objCopy As clsUDTDEF = DirectCast(MemberwiseClone(), clsUDTDEF)
      objCopy.Layers = Layers.Select(Function(l) l.CopyOf()).ToList()
      objCopy.Boards = Boards.Select(Function(b) DirectCast(b.Copy(), clsBoard)).ToList()
      objCopy.Link()
      Return objCopy
   End Function
End Class

Public Class clsBoard
   Inherits clsBaseComponent

   Public Buildstatus As enmBuildStatus
   Public CADPath As String = ""
   Public PlatedHoles As clsHole() = {}
   Public NonPlatedHoles As clsHole() = {}
   Public Components As clsComponent() = {}
   Public Notes As clsNote() = {}
   Public Pads As clsPad() = {}
   Public FilledAreas As clsFilledArea() = {}
   Public Vias As clsVia() = {}
   Public Traces As clsTrace() = {}
   Public RouteKeepIns As clsKeepout() = {}
   Public CompKeepIns As clsKeepout() = {}
   Public RouteKeepOuts As clsKeepout() = {}
   Public CompKeepOuts As clsKeepout() = {}
   Public ViaKeepOuts As clsKeepout() = {}
   Public TraceKeepOuts As clsKeepout() = {}
   Public TestPKeepOuts As clsKeepout() = {}
   Public SilkKeepOuts As clsKeepout() = {}
   Public HoleKeepOuts As clsKeepout() = {}
   Public CompGroups As clsKeepout() = {}
   Public SoldermaskKeepOuts As clsKeepout() = {}
   Public OtherOutlines As clsKeepout() = {}
   Friend Model As clsUDTDEF

   Public ReadOnly Property nPlatedHoles As Integer
      Get
         Return PlatedHoles.Length
      End Get
   End Property

   Public ReadOnly Property nNonPlatedHoles As Integer
      Get
         Return NonPlatedHoles.Length
      End Get
   End Property

   Public ReadOnly Property nComponents As Integer
      Get
         Return Components.Length
      End Get
   End Property

   Public ReadOnly Property nNotes As Integer
      Get
         Return Notes.Length
      End Get
   End Property

   Public ReadOnly Property nPads As Integer
      Get
         Return Pads.Length
      End Get
   End Property

   Public ReadOnly Property nFilledAreas As Integer
      Get
         Return FilledAreas.Length
      End Get
   End Property

   Public ReadOnly Property nVias As Integer
      Get
         Return Vias.Length
      End Get
   End Property

   Public ReadOnly Property nTraces As Integer
      Get
         Return Traces.Length
      End Get
   End Property

   ''' <summary>
   ''' The thickness of the layers that the board outline spans, from zMinLayer to zMaxLayer.
   ''' </summary>
   Public ReadOnly Property LayerHeight As Double
      Get
         Dim objOutline As clsExtrusion = Shape.Extrusions(0)
         Return Model.LayerZmax(Math.Min(objOutline.zMinLayer, objOutline.zMaxLayer)) - Model.LayerZmin(Math.Max(objOutline.zMinLayer, objOutline.zMaxLayer))
      End Get
   End Property

   ''' <summary>
   ''' The keepouts or outlines of one kind, named by the group list's node code.
   ''' </summary>
   Friend Function KeepoutsOfType(ByVal nodeType As String) As clsKeepout()
      Select Case nodeType
         Case "CK" : Return CompKeepOuts
         Case "RK" : Return RouteKeepOuts
         Case "VK" : Return ViaKeepOuts
         Case "TK" : Return TraceKeepOuts
         Case "PK" : Return TestPKeepOuts
         Case "SK" : Return SilkKeepOuts
         Case "HK" : Return HoleKeepOuts
         Case "CI" : Return CompKeepIns
         Case "RI" : Return RouteKeepIns
         Case "CG" : Return CompGroups
         Case "OO" : Return OtherOutlines
         Case "UG" : Return SoldermaskKeepOuts
         Case Else : Return {}
      End Select
   End Function

   Public Function nKeepoutsOfType(ByVal nodeType As String) As Integer
      Return KeepoutsOfType(nodeType).Length
   End Function

   Private ReadOnly Property AllKeepouts As clsKeepout()()
      Get
         Return {RouteKeepIns, CompKeepIns, RouteKeepOuts, CompKeepOuts, ViaKeepOuts, TraceKeepOuts, TestPKeepOuts, SilkKeepOuts, HoleKeepOuts, CompGroups, SoldermaskKeepOuts, OtherOutlines}
      End Get
   End Property

   ''' <summary>
   ''' The board and every item on it, instances included.
   ''' </summary>
   Friend Iterator Function AllItems() As IEnumerable(Of clsBaseComponent)
      Yield Me
      For Each objItems As IEnumerable(Of clsBaseComponent) In New IEnumerable(Of clsBaseComponent)() {PlatedHoles, NonPlatedHoles, Components, Notes, Pads, FilledAreas, Vias, Traces}.Concat(AllKeepouts)
         For Each objItem As clsBaseComponent In objItems
            Yield objItem
            Dim objInstances As clsInstance() = Nothing
            If TypeOf objItem Is clsHole Then objInstances = DirectCast(objItem, clsHole).Instances
            If TypeOf objItem Is clsKeepout Then objInstances = DirectCast(objItem, clsKeepout).Instances
            If TypeOf objItem Is clsComponent Then objInstances = DirectCast(objItem, clsComponent).Instances
            If objInstances IsNot Nothing Then
               For Each objInstance As clsInstance In objInstances
                  Yield objInstance
               Next
            End If
         Next
      Next
   End Function

   ''' <summary>
   ''' A deep copy of the board and its items. Holes keep naming their associated instance, now
   ''' the copy's.
   ''' </summary>
   Friend Overrides Function Copy() As clsBaseComponent
      Dim objCopy As clsBoard = DirectCast(MyBase.Copy(), clsBoard)
      With objCopy
         .PlatedHoles = CopyAll(PlatedHoles)
         .NonPlatedHoles = CopyAll(NonPlatedHoles)
         .Components = CopyAll(Components)
         .Notes = CopyAll(Notes)
         .Pads = CopyAll(Pads)
         .FilledAreas = CopyAll(FilledAreas)
         .Vias = CopyAll(Vias)
         .Traces = CopyAll(Traces)
         .RouteKeepIns = CopyAll(RouteKeepIns)
         .CompKeepIns = CopyAll(CompKeepIns)
         .RouteKeepOuts = CopyAll(RouteKeepOuts)
         .CompKeepOuts = CopyAll(CompKeepOuts)
         .ViaKeepOuts = CopyAll(ViaKeepOuts)
         .TraceKeepOuts = CopyAll(TraceKeepOuts)
         .TestPKeepOuts = CopyAll(TestPKeepOuts)
         .SilkKeepOuts = CopyAll(SilkKeepOuts)
         .HoleKeepOuts = CopyAll(HoleKeepOuts)
         .CompGroups = CopyAll(CompGroups)
         .SoldermaskKeepOuts = CopyAll(SoldermaskKeepOuts)
         .OtherOutlines = CopyAll(OtherOutlines)
      End With
      For Each objHole As clsHole In objCopy.PlatedHoles.Concat(objCopy.NonPlatedHoles)
         If objHole.AssociatedInstance Is Nothing Then Continue For
         For c As Integer = 0 To nComponents - 1
            Dim n As Integer = Array.IndexOf(Components(c).Instances, objHole.AssociatedInstance)
            If n >= 0 Then objHole.AssociatedInstance = objCopy.Components(c).Instances(n)
         Next
      Next
      Return objCopy
   End Function
End Class
