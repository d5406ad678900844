Imports cwLanguage
Imports cwOPTDEF

''' <summary>
''' The board, layer, trace and pad panels on the example's sample board, edited through their
''' controls.
''' </summary>
Public Class BoardItemTests

   ''' <summary>
   ''' Reads the alpha of the board's geometry colour from the shared options, so the test can see
   ''' what ticking or unticking the existing-model box does to it; the three colour bytes are
   ''' discarded.
   ''' </summary>
   Private Shared Function Alpha() As Byte
      Dim r, b, g, a As Byte
      clsOptions.Instance.GetGeometryColour(True, clsBaseComponent.ComponentType.Board, r, b, g, a)
      Return a
   End Function

   ''' <summary>
   ''' Runs once in millimetres with the thickness written to the board's own extrusion, and once in
   ''' thou with the extrusion spanning layer 0, so the same thickness edit has to land in a
   ''' different place.
   ''' </summary>
   <Theory>
   <InlineData(False, False)>
   <InlineData(True, True)>
   Public Sub Board_ShowsEditsAndRejects(ByVal thou As Boolean, ByVal layerSpan As Boolean)
      Dim objRevision As clsRevision = Sample(thou).latest
      Dim objECAD As clsUDTDEF = objRevision.objECAD
      Dim objBoard As clsBoard = objECAD.Boards(0)
      ' The display factor: in thou one unit is 0.0254 mm. A 1.6 mm board therefore shows as 1.6 /
      ' 0.0254 ≈ 62.99, and a box value of 2 / f is stored as 2 mm.
      Dim f As Double = If(thou, 0.0254, 1)
      ' The thickness box is editable for a one-layer model only.
      objECAD.Layers.RemoveRange(1, 2)
      objECAD.Layers(0).height = 1.6
      If layerSpan Then
         With objBoard.Shape.Extrusions(0)
            .zMinDef = clsExtrusion.enmZdefinition.LayerSpan : .zMaxDef = clsExtrusion.enmZdefinition.LayerSpan : .zMinLayer = 0 : .zMaxLayer = 0
         End With
      End If
      Dim ctl As New ctlBoard
      Dim messages As New List(Of String)
      Dim nRecalc As Integer
      ' Each message is logged as text and type joined by "|", so an assertion can check both at
      ' once.
      AddHandler ctl.SendMessage, Sub(text As String, type As Byte) messages.Add(text & "|" & type)
      AddHandler ctl.Recalculated, Sub() nRecalc += 1
      Assert.True(ctl.LoadObjECAD(objRevision, 0, True, 0))
      Assert.True(ctl.numThickness.Enabled)
      Assert.Equal(1.6 / f, CDbl(ctl.numThickness.Value), 6)
      ' Counts of layers, cutouts, plated and non-plated holes, pads, filled areas and traces,
      ' after the test has cut the model down to one layer.
      Assert.Equal({"1", "1", "2", "1", "2", "1", "2"}, {ctl.txtNoLayers.Text, ctl.txtNoCutouts.Text, ctl.txtNoPlated.Text, ctl.txtNoNonplated.Text,
                                                       ctl.txtNoPads.Text, ctl.txtNoFilledAreas.Text, ctl.txtNoTraces.Text})

      ctl.numThickness.Value = CDec(2 / f)
      Assert.Equal(2, If(layerSpan, objECAD.Layers(0).height, objBoard.Shape.Extrusions(0).zMax), 6)
      Assert.Equal(2, objBoard.Shape.Height, 6)
      ' A valid thickness sends a message with empty text and type 0.
      Assert.Equal("|0", messages.Last())
      Assert.True(nRecalc > 0)
      ' A thickness of zero is refused with text entry 407 and message type 2.
      ctl.numThickness.Value = 0
      Assert.Equal(clsLanguage.langStr(407) & "|2", messages.Last())

      Dim alphaBefore As Byte = Alpha()
      ' Ticking the box queues the board and sets the alpha to 50. Unticking sets the board back
      ' to exBuilt, clears its path and sets the alpha to 0.
      ctl.chkUseExisting.Checked = True
      Assert.Equal(clsBaseComponent.enmBuildStatus.IsQueued, objBoard.Buildstatus)
      Assert.Equal(50, CInt(Alpha()))
      ctl.chkUseExisting.Checked = False
      Assert.Equal(clsBaseComponent.enmBuildStatus.exBuilt, objBoard.Buildstatus)
      Assert.Equal("", objBoard.CADPath)
      Assert.Equal(0, CInt(Alpha()))
      ctl.chkUseExisting.Checked = True
      ' Answering No to the reject question sets the board back to exBuilt, the status it had when
      ' the panel loaded.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      Assert.Equal(clsBaseComponent.enmBuildStatus.exBuilt, objBoard.Buildstatus)

      ' A second panel checks that SaveObjECAD answered with No also leaves the board unchanged.
      Dim ctlSave As New ctlBoard
      Assert.True(ctlSave.LoadObjECAD(objRevision, 0, True, 0))
      ctlSave.chkUseExisting.Checked = True
      Assert.NotNull(Answer(DialogResult.No, Sub() ctlSave.SaveObjECAD(objRevision, 0, True, 0)))
      Assert.Equal(clsBaseComponent.enmBuildStatus.exBuilt, objBoard.Buildstatus)
      clsOptions.Instance.SetGeometryColour(True, clsBaseComponent.ComponentType.Board, 128, 128, 128, alphaBefore)
   End Sub

   ''' <summary>
   ''' Opening a board that uses an existing model keeps its path; a model without a board does
   ''' not load.
   ''' </summary>
   <Fact>
   Public Sub Board_KeepsExistingModelPath_AndFailsWithoutBoard()
      Dim objRevision As clsRevision = Sample().latest
      Dim objBoard As clsBoard = objRevision.objECAD.Boards(0)
      ' A queued board with a path opens with the box ticked. The path is shown and kept on the
      ' board, not cleared.
      objBoard.Buildstatus = clsBaseComponent.enmBuildStatus.IsQueued
      objBoard.CADPath = "board.prt"
      Dim ctl As New ctlBoard
      Assert.True(ctl.LoadObjECAD(objRevision, 0, True, 0))
      Assert.True(ctl.chkUseExisting.Checked)
      Assert.Equal("board.prt", ctl.txtBoardPath.Text)
      Assert.Equal("board.prt", objBoard.CADPath)
      ' Three layers: the thickness comes from the layers, so the box is disabled.
      Assert.False(ctl.numThickness.Enabled)

      ' With no boards in the model, LoadObjECAD returns False.
      objRevision.objECAD.Boards.Clear()
      Assert.False(New ctlBoard().LoadObjECAD(objRevision, 0, True, 0))
   End Sub

   <Theory>
   <InlineData(False)>
   <InlineData(True)>
   Public Sub Layer_ShowsEditsAndRejects(ByVal thou As Boolean)
      Dim objRevision As clsRevision = Sample(thou).latest
      Dim objECAD As clsUDTDEF = objRevision.objECAD
      ' f turns millimetres into the display unit, as in the board test.
      Dim f As Double = If(thou, 0.0254, 1)
      Dim ctl As New ctlLayer
      Dim nRecalc As Integer
      AddHandler ctl.Recalculated, Sub() nRecalc += 1
      Assert.True(ctl.LoadUDT(objRevision, 0, 0))
      Assert.Equal({"Top", "Copper"}, {ctl.txtName.Text, ctl.txtMaterial.Text})
      Assert.Equal(0.035 / f, CDbl(ctl.numHeight.Value), 6)
      Assert.Equal(1, ctl.cboType.SelectedIndex)
      ' The top layer spans from 1.565 to 1.6 mm, so its height is 0.035 mm.
      Assert.Equal(1.565 / f, CDbl(ctl.txtzMin.Text), 6)
      Assert.Equal(1.6 / f, CDbl(ctl.txtzMax.Text), 6)

      ' Raising the height to 0.1 mm moves the top from 1.565 + 0.035 to 1.565 + 0.1 = 1.665 mm.
      ' The bottom stays where it was.
      ctl.numHeight.Value = CDec(0.1 / f)
      Assert.Equal(0.1, objECAD.Layers(0).height, 6)
      Assert.Equal(1.665 / f, CDbl(ctl.txtzMax.Text), 6)
      ctl.txtName.Text = "Signal"
      ctl.txtMaterial.Text = "Gold"
      ' Index 2 stores Excluded.
      ctl.cboType.SelectedIndex = 2
      Assert.Equal({"Signal", "Gold"}, {objECAD.Layers(0).name, objECAD.Layers(0).material})
      Assert.Equal(clsLayer.layerType.Excluded, objECAD.Layers(0).type)
      Assert.True(nRecalc > 0)

      ' Answering No to the reject brings back the name, material, height and type. It also brings
      ' back the layer's computed top at 1.6 mm.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      Assert.Equal({"Top", "Copper"}, {objECAD.Layers(0).name, objECAD.Layers(0).material})
      Assert.Equal(0.035, objECAD.Layers(0).height, 6)
      Assert.Equal(clsLayer.layerType.Included, objECAD.Layers(0).type)
      Assert.Equal(1.6, objECAD.LayerZmax(0), 6)
   End Sub

   ''' <summary>
   ''' The placeholder of an empty material is never stored, a typed one is; the first type entry
   ''' stores Informational and reloads as itself; a layer past the end does not load.
   ''' </summary>
   <Fact>
   Public Sub Layer_PlaceholderMaterialAndInformationalType()
      Dim objRevision As clsRevision = Sample().latest
      Dim objLayer As clsLayer = objRevision.objECAD.Layers(1)
      ' With an empty material, the box shows text entry 421 in its place.
      objLayer.material = ""
      Dim ctl As New ctlLayer
      Assert.True(ctl.LoadUDT(objRevision, 1, 0))
      Assert.Equal(clsLanguage.langStr(421), ctl.txtMaterial.Text)
      ' Changing another field must not write the placeholder into the material.
      ctl.cboType.SelectedIndex = 0
      Assert.Equal("", objLayer.material)
      Assert.Equal(clsLayer.layerType.Informational, objLayer.type)
      ctl.txtMaterial.Text = "FR4"
      Assert.Equal("FR4", objLayer.material)

      ' A new panel on the same layer has to show Informational as index 0 again.
      Dim ctlAgain As New ctlLayer
      Assert.True(ctlAgain.LoadUDT(objRevision, 1, 0))
      Assert.Equal(0, ctlAgain.cboType.SelectedIndex)
      ' The sample has three layers, so index 3 is past the end and does not load.
      Assert.False(New ctlLayer().LoadUDT(objRevision, 3, 0))
   End Sub

   <Fact>
   Public Sub Trace_ShowsEditsAndRejects()
      Dim objRevision As clsRevision = Sample(True).latest
      Dim objECAD As clsUDTDEF = objRevision.objECAD
      objECAD.Layers(2).type = clsLayer.layerType.Excluded
      Dim ctl As New ctlTrace
      Dim nRecalc As Integer
      AddHandler ctl.Recalculated, Sub() nRecalc += 1
      Assert.True(ctl.LoadUDT(objRevision, 1, 0))
      Assert.Equal("NET2", ctl.txtTraceName.Text)
      Assert.Equal(0, ctl.cboFilter.SelectedIndex)
      Assert.Equal("Bottom (" & clsLanguage.langStr(1506) & ")", ctl.txtLayer.Text)

      ctl.txtTraceName.Text = "GND"
      ctl.cboFilter.SelectedIndex = 1
      Dim objTrace As clsTrace = objECAD.Boards(0).Traces(1)
      Assert.Equal("GND", objTrace.Name)
      Assert.True(objTrace.IsFilteredOut)
      Assert.True(nRecalc > 0)
      objTrace.Shape.Extrusions(0).zMaxOffset = -1

      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      objTrace = objECAD.Boards(0).Traces(1)
      Assert.Equal("NET2", objTrace.Name)
      Assert.False(objTrace.IsFilteredOut)
      Assert.Equal(-0.035, objTrace.Shape.Extrusions(0).zMaxOffset, 6)
      ' Index 2 is past the end of the board's traces and does not load.
      Assert.False(New ctlTrace().LoadUDT(objRevision, 2, 0))
   End Sub

   <Fact>
   Public Sub Pad_ShowsEditsAndRejects()
      Dim objRevision As clsRevision = Sample().latest
      Dim objBoard As clsBoard = objRevision.objECAD.Boards(0)
      Dim ctl As New ctlPad
      Assert.True(ctl.LoadUDT(objRevision, 1, 0))
      Assert.Equal({"TP1", ""}, {ctl.txtPadName.Text, ctl.txtPinID.Text})
      Assert.Equal(0, ctl.cboFilter.SelectedIndex)
      Assert.Equal(4, ctl.cboPadType.SelectedIndex)
      Assert.True(ctl.chkTestPoint.Checked)
      Assert.Equal("Bottom (" & clsLanguage.langStr(1505) & ")", ctl.txtLayer.Text)

      ' The text entry expected for each pad-type index 0 to 5. Each choice must also store the
      ' enum value with the same number.
      Dim ids As Integer() = {455, 452, 453, 444, 454, 446}
      For i As Integer = 0 To 5
         ctl.cboPadType.SelectedIndex = i
         Assert.Equal(clsLanguage.langStr(ids(i)), ctl.cboPadType.Text)
         Assert.Equal(CType(i, clsPad.enmPadType), objBoard.Pads(1).PadType)
      Next
      ctl.txtPadName.Text = "TP9"
      ctl.txtPinID.Text = "7"
      ctl.chkTestPoint.Checked = False
      ctl.cboFilter.SelectedIndex = 1
      Dim objPad As clsPad = objBoard.Pads(1)
      Assert.Equal({"TP9", "7"}, {objPad.Name, objPad.AssPinID})
      Assert.False(objPad.IsTestpoint)
      Assert.True(objPad.IsFilteredOut)

      ' The reject undoes the name, pin, test-point flag, filter and the type set by the loop.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      objPad = objBoard.Pads(1)
      Assert.Equal({"TP1", ""}, {objPad.Name, objPad.AssPinID})
      Assert.Equal(clsPad.enmPadType.Test, objPad.PadType)
      Assert.True(objPad.IsTestpoint)
      Assert.False(objPad.IsFilteredOut)
      ' Index 2 is past the end of the board's pads and does not load.
      Assert.False(New ctlPad().LoadUDT(objRevision, 2, 0))
   End Sub
End Class
