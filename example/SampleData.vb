''' <summary>
''' A small sample board built in code, with an item of every kind the panels show.
''' </summary>
Public Module SampleData

   ''' <summary>
   ''' zMinOffset is always left at its default; only the upper bound takes an offset. A diameter of
   ''' -1, the default, adds no line segment, while 0 or more adds one segment of that diameter.
   ''' </summary>
   Private Function Extrusion(ByVal zMinDef As clsExtrusion.enmZdefinition, ByVal zMinLayer As Integer, ByVal zMaxDef As clsExtrusion.enmZdefinition, ByVal zMaxLayer As Integer, Optional ByVal zMaxOffset As Double = 0, Optional ByVal diameter As Double = -1) As clsExtrusion
      Dim objExtrusion As New clsExtrusion With {.zMinDef = zMinDef, .zMinLayer = zMinLayer, .zMaxDef = zMaxDef, .zMaxLayer = zMaxLayer, .zMaxOffset = zMaxOffset}
      If diameter >= 0 Then objExtrusion.LineSegments = {New clsLineSegment With {.Diameter = diameter}}
      Return objExtrusion
   End Function

   ''' <summary>
   ''' Extrusions keep the order given. The first is the one that the list rows and LayerHeight
   ''' read.
   ''' </summary>
   Private Function Shape(ByVal ParamArray extrusions As clsExtrusion()) As clsBaseGeometry
      Return New clsBaseGeometry With {.Extrusions = extrusions}
   End Function

   ''' <summary>
   ''' Holes and outlines pass no reference designator, so they get an empty one.
   ''' </summary>
   Private Function Place(ByVal x As Double, ByVal y As Double, Optional ByVal refDes As String = "") As clsInstance
      Dim objInstance As New clsInstance With {.RefDes = refDes, .Xpos = x, .Ypos = y}
      Return objInstance
   End Function

   ''' <summary>
   ''' Each outline gets one instance at the origin, because list rows of these kinds read
   ''' Instances(0). Both bounds refer to layer 0, the Top layer, and height becomes the upper
   ''' bound's offset.
   ''' </summary>
   Private Function Outline(ByVal name As String, ByVal type As clsBaseComponent.ComponentType, ByVal height As Double) As clsKeepout
      Return New clsKeepout With {.Name = name, .Type = type, .Owner = clsKeepout.KeepoutOwner.ECADOWNED, .Instances = {Place(0, 0)},
         .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.ABOVELAYER, 0, clsExtrusion.enmZdefinition.ABOVELAYER, 0, height))}
   End Function

   ''' <summary>
   ''' The latest revision of a three-layer board, and one older revision.
   ''' </summary>
   Public Function BuildRevisions() As clsECADRevisions
      Dim objRevisions As New clsECADRevisions With {.BoardFileVersion = 3, .SourceAppVendor = "Sample Vendor", .SourceAppName = "Sample ECAD",
         .SourceAppVersion = "2.1", .SourceFormat = clsECADRevisions.eSourceFormat.IDF3, .BoardName = "Sample board", .FileType = "IDF 3.0"}
      objRevisions.latest = New clsRevision With {.Owner = clsRevision.RevisionOwner.ECAD, .Timestamp = New Date(2026, 11, 30, 9, 15, 0),
         .Status = clsRevision.RevisionStatus.PENDING, .EDMDChangedBy = "A. Designer", .EDMDChangeFile = "sample_v3.idx", .EDMDChangeSystem = "Sample ECAD 2.1"}
      ' Each revision gets its own model from a separate BuildBoard call. No object is shared
      ' between them, so editing the latest leaves the older one unchanged.
      objRevisions.latest.objECAD = BuildBoard()
      Dim objOlder As New clsRevision With {.Owner = clsRevision.RevisionOwner.MCAD, .Timestamp = New Date(2026, 11, 2, 16, 40, 0),
         .Status = clsRevision.RevisionStatus.ACCEPTED, .EDMDResponseBy = "M. Engineer", .EDMDResponseDate = New Date(2026, 11, 3)}
      objOlder.objECAD = BuildBoard()
      ' The note text is the only difference between the two models: Rev 2 here and Rev 3 in the
      ' latest.
      objOlder.objECAD.Boards(0).Notes(0).Text = "Rev 2"
      ' Revisions holds only the older revision; the latest is kept apart in latest.
      objRevisions.Revisions = {objOlder}
      Return objRevisions
   End Function

   ''' <summary>
   ''' The model is linked to its layer stack when it is set as a revision's objECAD.
   ''' </summary>
   Public Function BuildBoard() As clsUDTDEF
      Dim objECAD As New clsUDTDEF With {.CreationDate = "2026-11-30"}
      ' Layers are listed top down, and the bottom of the last layer is z = 0. So Top spans 1.565
      ' to 1.6, because LayerZmin(0) = 1.53 + 0.035. Core spans 0.035 to 1.565, and Bottom spans 0
      ' to 0.035.
      objECAD.Layers.Add(New clsLayer With {.name = "Top", .material = "Copper", .type = clsLayer.layerType.Included, .height = 0.035})
      objECAD.Layers.Add(New clsLayer With {.name = "Core", .material = "FR4", .type = clsLayer.layerType.Excluded, .height = 1.53})
      objECAD.Layers.Add(New clsLayer With {.name = "Bottom", .material = "Copper", .type = clsLayer.layerType.Included, .height = 0.035})

      Dim objBoard As New clsBoard With {.Name = "Board", .Buildstatus = clsBaseComponent.enmBuildStatus.exBuilt}
      ' The outline runs from 0 to 1.6, the sum of the layer heights 0.035 + 1.53 + 0.035.
      Dim objOutline As New clsExtrusion With {.zMinDef = clsExtrusion.enmZdefinition.Relative, .zMaxDef = clsExtrusion.enmZdefinition.Relative, .zMax = 1.6}
      Dim objCutout As New clsExtrusion With {.zMinDef = clsExtrusion.enmZdefinition.Relative, .zMaxDef = clsExtrusion.enmZdefinition.Relative, .zMax = 1.6, .ExtrudeType = clsExtrusion.enmExtrudeType.kcHole}
      ' The outline must come first, because LayerHeight reads Extrusions(0). With the cutout
      ' after it, the board list shows 2 - 1 = 1 in its extrusion count column.
      objBoard.Shape = Shape(objOutline, objCutout)
      objECAD.Boards.Add(objBoard)

      Dim objResistor As New clsComponent With {.Name = "R0603", .PartNumber = "RES-10K", .DeviceClass = "Resistor", .RefDesPrefix = "R", .ID = "1",
         .Shape = Shape(New clsExtrusion With {.zMax = 0.45})}
      objResistor.Instances = {Place(10, 5, "R1"), Place(14, 5, "R2")}
      ' R2 sits on the underside, on layer 2, the Bottom layer.
      objResistor.Instances(1).OnTop = False
      objResistor.Instances(1).Layer = 2
      Dim objChip As New clsComponent With {.Name = "SOIC8", .PartNumber = "IC-OPAMP", .DeviceClass = "IC", .RefDesPrefix = "U", .ID = "2", .CADPath = "soic8.part", .Buildstatus = clsBaseComponent.enmBuildStatus.LIBRARY,
         .Shape = Shape(New clsExtrusion With {.zMax = 1.75})}
      ' Names and values are added in parallel, Low with 1.2 and High with 1.75. Because U1's
      ' component has names, the instance panel calls SetConfigNamesAndValues for it.
      objChip.ConfigNames.AddRange({"Low", "High"})
      objChip.ConfigValues.AddRange({"1.2", "1.75"})
      objChip.Instances = {Place(30, 20, "U1")}
      objChip.Instances(0).InstanceHeight = 1.75
      ' U1 pairs with PH1, the first plated hole, whose AssociatedInstance is set to this same
      ' instance below.
      objChip.Instances(0).associatedHoles = {0}
      objChip.Instances(0).Changed = clsInstance.InstanceChanged.eChanged
      objChip.Instances(0).dLocation.Xpos = 2
      Dim objFiducial As New clsComponent With {.Name = "FID1MM", .PartNumber = "FIDUCIAL", .Type = clsBaseComponent.ComponentType.FIDUCIAL,
         .Shape = Shape(New clsExtrusion With {.zMax = 0.01})}
      objFiducial.Instances = {Place(2, 2, "FID1")}
      objBoard.Components = {objResistor, objChip, objFiducial}
      ' This runs after Components is set. Place leaves each instance without a parent component
      ' or part number, so both are copied in here.
      For Each objComponent As clsComponent In objBoard.Components
         For Each objInstance As clsInstance In objComponent.Instances
            objInstance.parentComponent = objComponent
            objInstance.PartNumber = objComponent.PartNumber
         Next
      Next

      ' Each call builds a new shape from layer 2 up to layer 0, with one segment of diameter d.
      ' Changing one hole's shape therefore leaves the others unchanged.
      Dim objHoleShape As Func(Of Double, clsBaseGeometry) = Function(d) Shape(Extrusion(clsExtrusion.enmZdefinition.FROMLAYER, 2, clsExtrusion.enmZdefinition.ABOVELAYER, 0, 0, d))
      ' PH1 holds the very instance object from objChip.Instances, not a copy. clsBoard.Copy finds
      ' it there with Array.IndexOf and points the copied PH1 at the copied U1.
      objBoard.PlatedHoles = {New clsHole With {.Name = "PH1", .Shape = objHoleShape(1.0), .AssociatedInstance = objChip.Instances(0), .Instances = {Place(32, 22)}},
                              New clsHole With {.Name = "PH2", .Shape = objHoleShape(0.8), .HoleType = clsHole.enmHoleType.VIA, .Instances = {Place(40, 10)}}}
      objBoard.NonPlatedHoles = {New clsHole With {.Name = "NPH1", .Shape = objHoleShape(3.2), .AssociatedPart = "MOUNT", .HoleOwner = clsHole.enmHoleOwner.MCAD, .Xpos = 4, .Ypos = 36}}
      ' Only NPH1's own shape changes, since objHoleShape gave it a fresh one.
      objBoard.NonPlatedHoles(0).Shape.Extrusions(0).ExtrudeType = clsExtrusion.enmExtrudeType.ACIS
      With objBoard.PlatedHoles(0).Instances(0)
         .EDMDChangeNote = "Moved 2 mm up"
         .EDMDResponseNote = "Agreed"
         .Status = clsInstance.InstanceStatus.Accepted
      End With

      objBoard.Notes = {New clsNote With {.Name = "Note", .Text = "Rev 3", .Font = "Arial", .Xpos = 20, .Ypos = 35, .Height = 1.5}}
      ' The pad list takes the layer from zMinLayer, so P1 shows on layer 0, Top, and the test pad
      ' TP1 on layer 2, Bottom.
      objBoard.Pads = {New clsPad With {.Name = "P1", .PadType = clsPad.enmPadType.Pin, .AssPinID = "1", .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.ABOVELAYER, 0, clsExtrusion.enmZdefinition.ABOVELAYER, 0, 0.02))},
                       New clsPad With {.Name = "TP1", .PadType = clsPad.enmPadType.Test, .IsTestpoint = True, .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.FROMLAYER, 2, clsExtrusion.enmZdefinition.FROMLAYER, 2, -0.02))}}
      objBoard.FilledAreas = {New clsFilledArea With {.Name = "GND", .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.FROMLAYER, 2, clsExtrusion.enmZdefinition.FROMLAYER, 2, -0.035))}}
      ' The land comes first and the hole second, and the via row needs both. With ConvFactor 1,
      ' its hole column shows 0.3 from extrusion 1 and its land column shows 0.6 from extrusion 0.
      objBoard.Vias = {New clsVia With {.Name = "V1", .Xpos = 25, .Ypos = 12, .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.FROMLAYER, 2, clsExtrusion.enmZdefinition.ABOVELAYER, 0, 0, 0.6),
                                                                                      New clsExtrusion With {.ExtrudeType = clsExtrusion.enmExtrudeType.kcHole, .zMax = 1.6, .LineSegments = {New clsLineSegment With {.Diameter = 0.3}}})}}
      ' NET1 is on the top layer and NET2 on the bottom, one trace per side.
      objBoard.Traces = {New clsTrace With {.Name = "NET1", .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.ABOVELAYER, 0, clsExtrusion.enmZdefinition.ABOVELAYER, 0, 0.035))},
                         New clsTrace With {.Name = "NET2", .Shape = Shape(Extrusion(clsExtrusion.enmZdefinition.FROMLAYER, 2, clsExtrusion.enmZdefinition.FROMLAYER, 2, -0.035))}}

      ' There is one outline for each of the six outline panel kinds. The other keepout arrays
      ' stay empty.
      objBoard.RouteKeepOuts = {Outline("Route keepout", clsBaseComponent.ComponentType.cmpRouteKeepOut, 0.1)}
      objBoard.CompKeepOuts = {Outline("Component keepout", clsBaseComponent.ComponentType.cmpCompKeepOut, 2.5)}
      objBoard.CompKeepIns = {Outline("Component keepin", clsBaseComponent.ComponentType.cmpCompKeepIn, 8)}
      objBoard.ViaKeepOuts = {Outline("Via keepout", clsBaseComponent.ComponentType.cmpViaKeepOuts, 0)}
      objBoard.CompGroups = {Outline("Power group", clsBaseComponent.ComponentType.cmpCompGroup, 5)}
      objBoard.OtherOutlines = {Outline("Heat sink area", clsBaseComponent.ComponentType.cmpOtherOutline, 12)}
      Return objECAD
   End Function
End Module
