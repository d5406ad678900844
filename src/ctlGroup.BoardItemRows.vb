' Builds and rebuilds the rows of the Object Management list views, with one list view for each
' kind of board item: keepouts and outlines, pads, filled areas, vias, traces, layers and board
' outlines. Each Add routine appends an empty row, stores the caller's clsSelectedItem in the
' row's Tag and passes the row to its Refresh routine. The Refresh routine clears the row and
' fills in its text, icon and cells, so the same routine can also rebuild a row that already
' exists. Layer names, types and z limits come from objRevisions.objECAD, so objRevisions must be
' set before any row is refreshed. HighlightLastInstance can then select the newest row and report
' it through SelectComponent.
Imports cwUDTDEF
Imports cwOPTDEF
Imports cwLanguage.clsLanguage

Partial Public Class ctlGroup
   Inherits System.Windows.Forms.UserControl

   ''' <summary>
   ''' Every layer lookup in this file goes through this object's objECAD, including the z limits of
   ''' layer rows. If it is Nothing when a row is refreshed, the refresh throws.
   ''' </summary>
   Private objRevisions As clsECADRevisions
   ''' <summary>
   ''' Heights, via positions and via diameters are divided by this before display. For example, a
   ''' via Xpos of 2.54 with ConvFactor 25.4 shows 0.1. Because the division is Double, a zero here
   ''' yields Infinity or NaN instead of an error.
   ''' </summary>
   Private ConvFactor As Double
   ''' <summary>
   ''' Gate for HighlightLastInstance: while this is False, that routine leaves selection and colors
   ''' untouched.
   ''' </summary>
   Private lSelectLast As Boolean

   ''' <summary>
   ''' Rows in these list views carry a clsSelectedItem in Tag. HighlightLastInstance reads that Tag
   ''' back when it raises SelectComponent.
   ''' </summary>
   Friend WithEvents lvOutlines As System.Windows.Forms.ListView
   Friend WithEvents lvPads As System.Windows.Forms.ListView
   Friend WithEvents lvFilledAreas As System.Windows.Forms.ListView
   Friend WithEvents lvVias As System.Windows.Forms.ListView
   Friend WithEvents lvTraces As System.Windows.Forms.ListView
   Friend WithEvents lvLayers As System.Windows.Forms.ListView
   Friend WithEvents lvBoardOutlines As System.Windows.Forms.ListView

#Region " Code for Object Management tab. "

   ''' <summary>
   ''' The Tag is set before the refresh, so the row is already tied to its selection item when its
   ''' cells are built.
   ''' </summary>
   Private Sub AddOutlineInfo(ByRef objKeepout As clsKeepout, ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvOutlines.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshOutlineInfo(lvItem, objKeepout)

   End Sub

   ''' <summary>
   ''' Cells are added in this order: owner side, filter state, height, an optional routing layer or
   ''' side cell, zMin, zMax, then the zMin and zMax descriptions. Kinds not listed in the type
   ''' Select get no layer or side cell, so every later cell moves one column left for them.
   ''' </summary>
   Private Sub RefreshOutlineInfo(ByRef lvItem As ListViewItem, ByRef objKeepout As clsKeepout)

      ' Clearing first lets this routine run on an already filled row without appending a second
      ' set of cells.
      lvItem.SubItems.Clear()

      lvItem.Text = objKeepout.Name

      ' The icon numbers index the list view's image list. 22 marks a filtered-out keepout and 10
      ' marks a shown one.
      If objKeepout.IsFilteredOut = True Then
         lvItem.ImageIndex = 22
      Else
         lvItem.ImageIndex = 10
      End If

      ' Any owner other than board bottom or board top falls to the generic text, so this cell is
      ' always present.
      Select Case objKeepout.Owner
         Case clsKeepout.KeepoutOwner.kcBoardBOTTOM
            lvItem.SubItems.Add(langStr(1030))
         Case clsKeepout.KeepoutOwner.kcBoardTOP
            lvItem.SubItems.Add(langStr(1031))
         Case Else
            lvItem.SubItems.Add(langStr(439))
      End Select

      If objKeepout.IsFilteredOut = True Then
         lvItem.SubItems.Add(langStr(422))
      Else
         lvItem.SubItems.Add(langStr(423))
      End If

      ' The quotient reaches Add as a number and is shown in its default string form. For example,
      ' Height 2 with ConvFactor 0.5 shows 4.
      lvItem.SubItems.Add(objKeepout.Height / ConvFactor)

      ' One cell for the kinds that SetUpOutlineHeaders gives a routing layer or board side column.
      Select Case objKeepout.Type
         Case clsBaseComponent.ComponentType.ExtrudedTrace, clsBaseComponent.ComponentType.ExtrudedPad, clsBaseComponent.ComponentType.cmpRouteKeepIn, clsBaseComponent.ComponentType.cmpRouteKeepOut

            ' Routing layer values outside the four known ones get langStr(442), which keeps the
            ' column filled.
            Select Case objKeepout.RoutingLayerType
               Case clsKeepout.RoutingLayers.kcALL_LAYERS
                  lvItem.SubItems.Add(langStr(440))
               Case clsKeepout.RoutingLayers.kcTOP_LAYER
                  lvItem.SubItems.Add(langStr(412))
               Case clsKeepout.RoutingLayers.kcBOTTOM_LAYER
                  lvItem.SubItems.Add(langStr(441))
               Case clsKeepout.RoutingLayers.kcINNER_LAYER
                  lvItem.SubItems.Add(langStr(409))
               Case Else
                  lvItem.SubItems.Add(langStr(442))
            End Select

         Case clsBaseComponent.ComponentType.Component, clsBaseComponent.ComponentType.Via, clsBaseComponent.ComponentType.Pad, clsBaseComponent.ComponentType.cmpCompKeepIn, clsBaseComponent.ComponentType.cmpCompKeepOut, clsBaseComponent.ComponentType.cmpCompGroup, clsBaseComponent.ComponentType.cmpSoldermaskKeepOut, clsBaseComponent.ComponentType.cmpOtherOutline
            ' Only the first instance decides the side, so these kinds need at least one instance
            ' or the index throws.
            If objKeepout.Instances(0).OnTop Then
               lvItem.SubItems.Add(langStr(409))
            Else
               lvItem.SubItems.Add(langStr(412))
            End If
      End Select

      ' Column 5
      lvItem.SubItems.Add(objKeepout.Shape.Extrusions(0).zMin.ToString)

      ' Column 6
      lvItem.SubItems.Add(objKeepout.Shape.Extrusions(0).zMax.ToString)

      ' ZdefInMM prints the raw zMin through template 1519. ZdefIsTop and ZdefIsBottom name the
      ' reference layer at zMinLayer, and use the offset templates 1518 or 1516 only when the
      ' offset is non-zero. For example, ZdefIsBottom with offset 0 on layer 3 gives langStr(1515,
      ' name of layer 3). Any other definition adds no cell.
      Select Case objKeepout.Shape.Extrusions(0).zMinDef
         Case clsExtrusion.enmZdefinition.ZdefInMM
            lvItem.SubItems.Add(langStr(1519, objKeepout.Shape.Extrusions(0).zMin))
         Case clsExtrusion.enmZdefinition.ZdefIsTop
            If objKeepout.Shape.Extrusions(0).zMinOffset = 0 Then
               lvItem.SubItems.Add(langStr(1517, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMinLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1518, objKeepout.Shape.Extrusions(0).zMinOffset.ToString, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMinLayer).name))
            End If
         Case clsExtrusion.enmZdefinition.ZdefIsBottom
            If objKeepout.Shape.Extrusions(0).zMinOffset = 0 Then
               lvItem.SubItems.Add(langStr(1515, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMinLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1516, objKeepout.Shape.Extrusions(0).zMinOffset.ToString, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMinLayer).name))
            End If
      End Select

      ' Same rules as the zMin description, applied to the upper face through zMaxDef, zMaxOffset
      ' and zMaxLayer.
      Select Case objKeepout.Shape.Extrusions(0).zMaxDef
         Case clsExtrusion.enmZdefinition.ZdefInMM
            lvItem.SubItems.Add(langStr(1519, objKeepout.Shape.Extrusions(0).zMax))
         Case clsExtrusion.enmZdefinition.ZdefIsTop
            If objKeepout.Shape.Extrusions(0).zMaxOffset = 0 Then
               lvItem.SubItems.Add(langStr(1517, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMaxLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1518, objKeepout.Shape.Extrusions(0).zMaxOffset.ToString, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMaxLayer).name))
            End If
         Case clsExtrusion.enmZdefinition.ZdefIsBottom
            If objKeepout.Shape.Extrusions(0).zMaxOffset = 0 Then
               lvItem.SubItems.Add(langStr(1515, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMaxLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1516, objKeepout.Shape.Extrusions(0).zMaxOffset.ToString, objRevisions.objECAD.Layers(objKeepout.Shape.Extrusions(0).zMaxLayer).name))
            End If
      End Select

   End Sub

   Private Sub AddPadInfo(ByRef objPad As clsPad, ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvPads.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshPadInfo(lvItem, objPad)

   End Sub

   ''' <summary>
   ''' Cells are added in this order: filter state, pad shape, associated pin id, layer with its
   ''' electrical class, and testpoint flag. The icon is 23 when filtered out and 11 otherwise.
   ''' </summary>
   Private Sub RefreshPadInfo(ByRef lvItem As ListViewItem, ByRef objPad As clsPad)

      lvItem.SubItems.Clear()

      lvItem.Text = objPad.Name

      If objPad.IsFilteredOut = True Then
         lvItem.ImageIndex = 23
      Else
         lvItem.ImageIndex = 11
      End If

      If objPad.IsFilteredOut = True Then
         lvItem.SubItems.Add(langStr(422))
      Else
         lvItem.SubItems.Add(langStr(423))
      End If

      ' Pad types not listed fall to langStr(455), so the shape column is always filled.
      Select Case objPad.PadType
         Case clsPad.enmPadType.cwCircular
            lvItem.SubItems.Add(langStr(452))
         Case clsPad.enmPadType.cwOctagonal
            lvItem.SubItems.Add(langStr(453))
         Case clsPad.enmPadType.cwOval
            lvItem.SubItems.Add(langStr(444))
         Case clsPad.enmPadType.cwRectangular
            lvItem.SubItems.Add(langStr(454))
         Case clsPad.enmPadType.cwSlot
            lvItem.SubItems.Add(langStr(446))
         Case Else
            lvItem.SubItems.Add(langStr(455))
      End Select

      lvItem.SubItems.Add(objPad.AssPinID)

      ' The layer comes from the first extrusion's zMinLayer, and that index must exist in Layers.
      ' The cell shows the layer name followed by its type label in parentheses.
      Select Case objRevisions.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).type
         Case clsLayer.layerType.kElectrical
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1505) & ")")
         Case clsLayer.layerType.kNonElectrical
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1506) & ")")
         Case Else
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(949) & ")")
      End Select

      If objPad.IsTestpoint Then
         lvItem.SubItems.Add(langStr(456))
      Else
         lvItem.SubItems.Add(langStr(457))
      End If

   End Sub

   Private Sub AddFilledAreasInfo(ByRef objFilledArea As clsFilledArea, ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvFilledAreas.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshFilledAreasInfo(lvItem, objFilledArea)

   End Sub

   ''' <summary>
   ''' Builds the same filter state and layer cells as pads, with icon 24 when filtered out and 12
   ''' otherwise.
   ''' </summary>
   Private Sub RefreshFilledAreasInfo(ByRef lvItem As ListViewItem, ByRef objFilledArea As clsFilledArea)

      lvItem.SubItems.Clear()

      lvItem.Text = objFilledArea.Name ' Outline name

      If objFilledArea.IsFilteredOut Then

         lvItem.ImageIndex = 24
         lvItem.SubItems.Add(langStr(422))

      Else

         lvItem.ImageIndex = 12
         lvItem.SubItems.Add(langStr(423))

      End If

      Select Case objRevisions.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).type
         Case clsLayer.layerType.kElectrical
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1505) & ")")
         Case clsLayer.layerType.kNonElectrical
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1506) & ")")
         Case Else
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(949) & ")")
      End Select

   End Sub

   Private Sub AddViasInfo(ByVal objVia As clsVia, _
                           ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvVias.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshViasInfo(lvItem, objVia)

   End Sub

   ''' <summary>
   ''' Builds ten columns from the via's position, its first two extrusions and the filter state.
   ''' The icon is set last, together with the filter cell.
   ''' </summary>
   Private Sub RefreshViasInfo(ByRef lvItem As ListViewItem, ByRef objVia As clsVia)

      lvItem.SubItems.Clear()

      ' Column 1
      lvItem.Text = objVia.Name

      ' Column 2
      lvItem.SubItems.Add(Math.Round(objVia.Xpos / ConvFactor, 4))

      ' Column 3
      lvItem.SubItems.Add(Math.Round(objVia.Ypos / ConvFactor, 4))

      ' Column 4
      Dim bDiameterAdded As Boolean = False
      ' The loop bound includes nExtrusions itself, but the i < 2 test means only Extrusions(0)
      ' and (1) are examined, and only when at least two exist. AndAlso keeps Extrusions(i) from
      ' being read otherwise. The first hole extrusion gives the cell: with one segment it shows
      ' Diameter / ConvFactor rounded to 4 places, otherwise it shows "0". For example, a hole of
      ' diameter 0.3 with ConvFactor 1 shows 0.3.
      For i As Integer = 0 To objVia.Shape.nExtrusions
         If i < 2 And objVia.Shape.nExtrusions >= 2 AndAlso objVia.Shape.Extrusions(i).ExtrudeType = clsExtrusion.enmExtrudeType.kcHole Then

            If objVia.Shape.Extrusions(i).nLineSegments = 1 Then
               If bDiameterAdded = False Then
                  lvItem.SubItems.Add(Math.Round(objVia.Shape.Extrusions(i).LineSegments(0).Diameter / ConvFactor, 4))
                  bDiameterAdded = True
               End If
            Else
               If bDiameterAdded = False Then
                  lvItem.SubItems.Add("0")
                  bDiameterAdded = True
               End If
            End If
         End If
      Next

      ' This keeps column 4 present when no hole was found, for example for a via with fewer than
      ' two extrusions.
      If bDiameterAdded = False Then
         lvItem.SubItems.Add("0")
      End If


      ' Column 5
      bDiameterAdded = False
      ' This mirrors the hole column, but takes the first non-hole extrusion among the first two.
      ' Multi-segment shapes show "0".
      For i As Integer = 0 To objVia.Shape.nExtrusions
         If i < 2 And objVia.Shape.nExtrusions >= 2 AndAlso objVia.Shape.Extrusions(i).ExtrudeType <> clsExtrusion.enmExtrudeType.kcHole Then
            If objVia.Shape.Extrusions(i).nLineSegments = 1 Then
               If bDiameterAdded = False Then
                  lvItem.SubItems.Add(Math.Round(objVia.Shape.Extrusions(i).LineSegments(0).Diameter / ConvFactor, 4))
                  bDiameterAdded = True
               End If
            Else
               ' Polygons
               If bDiameterAdded = False Then
                  lvItem.SubItems.Add("0")
                  bDiameterAdded = True
               End If
            End If
         End If
      Next

      If bDiameterAdded = False Then
         lvItem.SubItems.Add("0")
      End If

      ' Column 6
      lvItem.SubItems.Add(objVia.Shape.Extrusions(0).zMin.ToString)

      ' Column 7
      lvItem.SubItems.Add(objVia.Shape.Extrusions(0).zMax.ToString)

      ' Column 8
      Select Case objVia.Shape.Extrusions(0).zMinDef
         Case clsExtrusion.enmZdefinition.ZdefInMM
            lvItem.SubItems.Add(langStr(1519, objVia.Shape.Extrusions(0).zMin))
         Case clsExtrusion.enmZdefinition.ZdefIsTop
            If objVia.Shape.Extrusions(0).zMinOffset = 0 Then
               lvItem.SubItems.Add(langStr(1517, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMinLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1518, objVia.Shape.Extrusions(0).zMinOffset.ToString, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMinLayer).name))
            End If
         Case clsExtrusion.enmZdefinition.ZdefIsBottom
            If objVia.Shape.Extrusions(0).zMinOffset = 0 Then
               lvItem.SubItems.Add(langStr(1515, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMinLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1516, objVia.Shape.Extrusions(0).zMinOffset.ToString, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMinLayer).name))
            End If
      End Select

      ' Column 9
      Select Case objVia.Shape.Extrusions(0).zMaxDef
         Case clsExtrusion.enmZdefinition.ZdefInMM
            lvItem.SubItems.Add(langStr(1519, objVia.Shape.Extrusions(0).zMax))
         Case clsExtrusion.enmZdefinition.ZdefIsTop
            If objVia.Shape.Extrusions(0).zMaxOffset = 0 Then
               lvItem.SubItems.Add(langStr(1517, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMaxLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1518, objVia.Shape.Extrusions(0).zMaxOffset.ToString, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMaxLayer).name))
            End If
         Case clsExtrusion.enmZdefinition.ZdefIsBottom
            If objVia.Shape.Extrusions(0).zMaxOffset = 0 Then
               lvItem.SubItems.Add(langStr(1515, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMaxLayer).name))
            Else
               lvItem.SubItems.Add(langStr(1516, objVia.Shape.Extrusions(0).zMaxOffset.ToString, objRevisions.objECAD.Layers(objVia.Shape.Extrusions(0).zMaxLayer).name))
            End If
      End Select

      ' Column 10
      If objVia.IsFilteredOut Then
         lvItem.SubItems.Add(langStr(422))
         lvItem.ImageIndex = 26
      Else
         lvItem.SubItems.Add(langStr(423))
         lvItem.ImageIndex = 14
      End If

   End Sub

   ''' <summary>
   ''' Adds one row for the given extrusion. The counts shown in it come from Boards(0) of the given
   ''' revision, whichever extrusion is passed.
   ''' </summary>
   Private Sub AddBoardOutlinesInfo(ByRef objRevision As clsRevision, ByRef objExtrusion As clsExtrusion, ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvBoardOutlines.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshBoardOutlinesInfo(lvItem, objRevision, objExtrusion)

   End Sub

   Private Sub RefreshBoardOutlinesInfo(ByRef lvItem As ListViewItem, ByRef objRevision As clsRevision, ByRef objExtrusion As clsExtrusion)

      lvItem.SubItems.Clear()

      ' The row's label depends only on whether this extrusion is a hole.
      If objExtrusion.ExtrudeType = clsExtrusion.enmExtrudeType.kcHole Then
         lvItem.Text = langStr(939)
      Else
         lvItem.Text = langStr(940)
      End If

      lvItem.SubItems.Add(objRevision.objECAD.nLayers)
      ' Shows one less than the shape's extrusion count, so a shape with 5 extrusions shows 4.
      lvItem.SubItems.Add(objRevision.objECAD.Boards(0).Shape.nExtrusions - 1)
      lvItem.SubItems.Add(objRevision.objECAD.Boards(0).nPlatedHoles)
      lvItem.SubItems.Add(objRevision.objECAD.Boards(0).nNonPlatedHoles)
      lvItem.SubItems.Add(objRevision.objECAD.Boards(0).nPads)
      lvItem.SubItems.Add(objRevision.objECAD.Boards(0).nFilledAreas)
      lvItem.SubItems.Add(objRevision.objECAD.Boards(0).nTraces)


      ' The icon is 31 when the extrusion is filtered out and 30 otherwise.
      If objExtrusion.IsFilteredOut Then
         lvItem.ImageIndex = 31
      Else
         lvItem.ImageIndex = 30
      End If

   End Sub

   Private Sub AddTracesInfo(ByRef objTrace As clsTrace, ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvTraces.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshTracesInfo(lvItem, objTrace)

   End Sub

   ''' <summary>
   ''' Builds the same filter state and layer cells as pads, with icon 27 when filtered out and 15
   ''' otherwise.
   ''' </summary>
   Private Sub RefreshTracesInfo(ByRef lvItem As ListViewItem, ByRef objTrace As clsTrace)

      lvItem.SubItems.Clear()

      lvItem.Text = objTrace.Name ' Outline name

      If objTrace.IsFilteredOut = True Then
         lvItem.ImageIndex = 27
         lvItem.SubItems.Add(langStr(422))
      Else
         lvItem.ImageIndex = 15
         lvItem.SubItems.Add(langStr(423))
      End If

      Select Case objRevisions.objECAD.Layers(objTrace.Shape.Extrusions(0).zMinLayer).type
         Case clsLayer.layerType.kElectrical
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objTrace.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1505) & ")")
         Case clsLayer.layerType.kNonElectrical
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objTrace.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1506) & ")")
         Case Else
            lvItem.SubItems.Add(objRevisions.objECAD.Layers(objTrace.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(949) & ")")
      End Select

   End Sub

   Private Sub AddLayersInfo(ByRef objLayer As clsLayer, ByRef objSelectedItem As clsSelectedItem)

      Dim lvItem As ListViewItem = lvLayers.Items.Add("")
      lvItem.Tag = objSelectedItem
      RefreshLayersInfo(lvItem, objLayer)

   End Sub

   ''' <summary>
   ''' Cells are added in this order: material, type label, z minimum, z maximum and height. The z
   ''' limits are looked up by objLayer.index in objRevisions.objECAD and rounded to 6 places.
   ''' </summary>
   Private Sub RefreshLayersInfo(ByRef lvItem As ListViewItem, ByRef objLayer As clsLayer)

      lvItem.SubItems.Clear()

      lvItem.Text = objLayer.name

      ' A hidden layer gets icon 29 whatever its type. A visible non-electrical layer gets 18, and
      ' any other visible layer gets 16.
      If objLayer.visible = True Then
         If objLayer.type = clsLayer.layerType.kNonElectrical Then
            lvItem.ImageIndex = 18
         Else
            lvItem.ImageIndex = 16
         End If
      Else
         lvItem.ImageIndex = 29
      End If

      ' An empty material string shows langStr(421) instead, so the material column is never
      ' blank.
      If objLayer.material = "" Then
         lvItem.SubItems.Add(langStr(421))
      Else
         lvItem.SubItems.Add(objLayer.material)
      End If

      Select Case objLayer.type
         Case clsLayer.layerType.kElectrical
            lvItem.SubItems.Add(langStr(1505))
         Case clsLayer.layerType.kNonElectrical
            lvItem.SubItems.Add(langStr(1506))
         Case Else
            lvItem.SubItems.Add(langStr(949))
      End Select

      lvItem.SubItems.Add(Math.Round(objRevisions.objECAD.LayerZmin(objLayer.index), 6).ToString)

      lvItem.SubItems.Add(Math.Round(objRevisions.objECAD.LayerZmax(objLayer.index), 6).ToString)

      lvItem.SubItems.Add(Math.Round(objLayer.height, 6).ToString)

   End Sub

   ''' <summary>
   ''' Does nothing unless lSelectLast is set, the list view is not Nothing and it has at least one
   ''' row. Otherwise it scrolls to, focuses and selects the last row and paints it in the system
   ''' highlight colors.
   ''' </summary>
   Private Sub HighlightLastInstance(ByRef listViewIn As ListView, ByVal RaiseSelectionEvent As Boolean)
      If Me.lSelectLast Then
         If Not listViewIn Is Nothing Then
            Dim nItemCount As Integer = listViewIn.Items.Count
            If nItemCount > 0 Then
               Dim lvItem As ListViewItem = listViewIn.Items.Item(nItemCount - 1)
               lvItem.EnsureVisible()
               lvItem.Focused = True
               lvItem.Selected = True
               lvItem.BackColor = System.Drawing.SystemColors.Highlight
               lvItem.ForeColor = System.Drawing.SystemColors.HighlightText
               ' Processes pending window messages so the selection and colors are painted before
               ' the event is raised. Other queued events can also run inside this call.
               System.Windows.Forms.Application.DoEvents()
               If RaiseSelectionEvent Then
                  ' The control is made visible before SelectComponent is raised. The row's Tag
                  ' must hold a clsSelectedItem or Nothing, or the CType throws.
                  Me.Visible = True
                  RaiseEvent SelectComponent(CType(lvItem.Tag, clsSelectedItem))
               End If
            End If
         End If
      End If
   End Sub


#End Region
End Class
