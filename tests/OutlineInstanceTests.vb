''' <summary>
''' The outline / keepout panel (ctlOutline) and the component instance panel (ctlInstance), loaded
''' as the example loads them and edited through their controls.
''' </summary>
Public Class OutlineInstanceTests

   ''' <summary>
   ''' Each outline kind with the board list it lives in.
   ''' </summary>
   Private Shared ReadOnly Lists As New Dictionary(Of clsBaseComponent.ComponentType, String) From {
      {clsBaseComponent.ComponentType.cmpRouteKeepIn, "RouteKeepIns"}, {clsBaseComponent.ComponentType.cmpCompKeepIn, "CompKeepIns"},
      {clsBaseComponent.ComponentType.cmpRouteKeepOut, "RouteKeepOuts"}, {clsBaseComponent.ComponentType.cmpCompKeepOut, "CompKeepOuts"},
      {clsBaseComponent.ComponentType.cmpViaKeepOuts, "ViaKeepOuts"}, {clsBaseComponent.ComponentType.cmpTraceKeepOuts, "TraceKeepOuts"},
      {clsBaseComponent.ComponentType.cmpTestPntKeepOuts, "TestPKeepOuts"}, {clsBaseComponent.ComponentType.cmpSilkKeepOuts, "SilkKeepOuts"},
      {clsBaseComponent.ComponentType.cmpHoleKeepOuts, "HoleKeepOuts"}, {clsBaseComponent.ComponentType.cmpCompGroup, "CompGroups"},
      {clsBaseComponent.ComponentType.cmpSoldermaskKeepOut, "SoldermaskKeepOuts"}, {clsBaseComponent.ComponentType.cmpOtherOutline, "OtherOutlines"}}

   ''' <summary>
   ''' The first outline of a kind on the revision's board; one 4 mm above the top layer is added
   ''' where the sample has none.
   ''' </summary>
   Private Shared Function FirstOutline(ByVal objRevision As clsRevision, ByVal kind As clsBaseComponent.ComponentType) As clsKeepout
      ' Reflection looks up the board field named in Lists, so each name there must match a
      ' clsBoard field that holds a clsKeepout array.
      Dim fld As Reflection.FieldInfo = GetType(clsBoard).GetField(Lists(kind))
      Dim objList As clsKeepout() = fld.GetValue(objRevision.objECAD.Boards(0))
      ' An empty list gets one new outline, so every kind in Lists has something at index 0 to
      ' load.
      If objList.Length = 0 Then
         ' Both z definitions are ABOVELAYER with zMaxOffset 4. The load test reads this back as a
         ' z range from 1.6 to 5.6 mm.
         fld.SetValue(objRevision.objECAD.Boards(0), New clsKeepout() {New clsKeepout With {.Name = kind.ToString, .Type = kind, .Instances = {New clsInstance},
            .Shape = New clsBaseGeometry With {.Extrusions = {New clsExtrusion With {.zMinDef = clsExtrusion.enmZdefinition.ABOVELAYER, .zMaxDef = clsExtrusion.enmZdefinition.ABOVELAYER, .zMaxOffset = 4}}}}})
         ' Link runs on the model after the new array is set and before any panel loads it.
         objRevision.objECAD.Link()
      End If
      ' The field is read again because SetValue may have replaced the array that was read above.
      Return DirectCast(fld.GetValue(objRevision.objECAD.Boards(0)), clsKeepout())(0)
   End Function

   Private Shared Function LoadOutline(ByVal objRevision As clsRevision, ByVal kind As clsBaseComponent.ComponentType) As ctlOutline
      ' FirstOutline runs first so that the kind is sure to have an entry for the load.
      FirstOutline(objRevision, kind)
      Dim ctl As New ctlOutline
      Assert.True(ctl.LoadUDT(objRevision, kind, 0, 0))
      Return ctl
   End Function

   <Theory>
   <InlineData(False)>
   <InlineData(True)>
   Public Sub Outline_LoadUDT_ShowsEachKind(ByVal thou As Boolean)
      Dim objRevision As clsRevision = Sample(thou).latest
      ' f converts mm into the shown unit: with thou the values show as mils, and 1 mil is 0.0254
      ' mm, so 2.54 mm shows as 100.
      Dim f As Double = If(thou, 0.0254, 1)
      ' Every kind loads into a new panel on the same revision, and earlier passes may already
      ' have added outlines to empty lists.
      For Each kind As clsBaseComponent.ComponentType In Lists.Keys
         Dim ctl As ctlOutline = LoadOutline(objRevision, kind)
         Dim objOutline As clsKeepout = FirstOutline(objRevision, kind)
         Assert.Equal(objOutline.Name, ctl.txtIdentifier.Text)
         Assert.Equal(If(objOutline.Owner = clsKeepout.KeepoutOwner.ECADOWNED, "ECAD", "Unowned"), ctl.cboOwner.Text)
         ' The side list has five entries for most kinds, two for other outlines and none for via
         ' and test point keepouts.
         Dim nSides As Integer = 5
         If kind = clsBaseComponent.ComponentType.cmpOtherOutline Then nSides = 2
         If kind = clsBaseComponent.ComponentType.cmpViaKeepOuts Or kind = clsBaseComponent.ComponentType.cmpTestPntKeepOuts Then nSides = 0
         Assert.Equal(nSides, ctl.cboSide.Items.Count)
         ' An empty side list leaves SelectedIndex at -1; otherwise the first side is chosen.
         Assert.Equal(If(nSides = 0, -1, 0), ctl.cboSide.SelectedIndex)
         ' The model height is divided by f, so the control holds it in the display unit.
         Assert.Equal(CDec(objOutline.Shape.Height / f), ctl.numHeight.Value)
         ' Height can be edited only for other outlines and for component keep-ins and keepouts.
         Assert.Equal(kind = clsBaseComponent.ComponentType.cmpOtherOutline Or kind = clsBaseComponent.ComponentType.cmpCompKeepIn Or kind = clsBaseComponent.ComponentType.cmpCompKeepOut, ctl.numHeight.Enabled)
         Assert.Equal(0, ctl.cboFilter.SelectedIndex)
         ' The range starts at 1.6 mm, the top of layer Top named in the definition text. The
         ' maximum adds zMaxOffset, so an added outline reaches 1.6 + 4 = 5.6 mm.
         Assert.Equal((1.6 / f).ToString, ctl.txtZmin.Text)
         Assert.Equal(((1.6 + objOutline.Shape.Extrusions(0).zMaxOffset) / f).ToString, ctl.txtZmax.Text)
         Assert.Equal("Top of layer Top", ctl.txtZminDef.Text)
         ' The offset appears in the text only when it is non-zero, and it is always in mm
         ' whatever the display unit.
         Dim strMax As String = If(objOutline.Shape.Extrusions(0).zMaxOffset = 0, "Top of layer Top", "Top of layer Top, offset " & objOutline.Shape.Extrusions(0).zMaxOffset & " mm")
         Assert.Equal(strMax, ctl.txtZmaxDef.Text)
      Next
   End Sub
   <Theory>
   <InlineData(False)>
   <InlineData(True)>
   Public Sub Outline_EditsWriteThrough_RejectAndSaveRestore(ByVal thou As Boolean)
      Dim objRevision As clsRevision = Sample(thou).latest
      Dim f As Double = If(thou, 0.0254, 1)
      Dim objBoard As clsBoard = objRevision.objECAD.Boards(0)
      Dim nRecalculated As Integer
      ' The component keepout is used because both its height and its side can be edited.
      Dim ctl As ctlOutline = LoadOutline(objRevision, clsBaseComponent.ComponentType.cmpCompKeepOut)
      AddHandler ctl.Recalculated, Sub() nRecalculated += 1
      ctl.cboOwner.SelectedItem = "MCAD"
      ' The 3.2 mm height is entered in the display unit; together with the bottom side chosen
      ' next, it is stored as an offset of -3.2.
      ctl.numHeight.Value = CDec(3.2 / f)
      ctl.cboSide.SelectedIndex = 1
      ctl.txtIdentifier.Text = "Renamed"
      With objBoard.CompKeepOuts(0)
         Assert.Equal(clsKeepout.KeepoutOwner.MCADOWNED, .Owner)
         Assert.Equal(clsExtrusion.enmZdefinition.FROMLAYER, .Shape.Extrusions(0).zMinDef)
         Assert.Equal(clsExtrusion.enmZdefinition.FROMLAYER, .Shape.Extrusions(0).zMaxDef)
         ' Side index 1 takes the keepout off the top. Both z definitions switch to FROMLAYER, and
         ' the height becomes a negative offset.
         Assert.Equal(-3.2, .Shape.Extrusions(0).zMaxOffset, 9)
         Assert.False(.Instances(0).OnTop)
         ' The typed name does not reach the component keepout, while the other outline further
         ' down does take its new name.
         Assert.Equal("Component keepout", .Name)
      End With
      ' The z-max text is rebuilt from the new offset, with the number formatted by ToString.
      Assert.Equal("Bottom of layer Top, offset " & (-3.2).ToString & " mm", ctl.txtZmaxDef.Text)
      ' A fresh panel loaded from the same model shows the bottom side, so the side is read back
      ' from the model.
      Assert.Equal(1, LoadOutline(objRevision, clsBaseComponent.ComponentType.cmpCompKeepOut).cboSide.SelectedIndex)
      Dim closed As Boolean
      AddHandler ctl.CloseControl, Sub() closed = True
      Dim nBefore As Integer = nRecalculated
      ' Reject answered No restores the values from load and then raises CloseControl.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      ' Reject adds exactly one Recalculated to the count that the edits left.
      Assert.True(closed And nRecalculated = nBefore + 1)
      With objBoard.CompKeepOuts(0)
         Assert.Equal(clsKeepout.KeepoutOwner.ECADOWNED, .Owner)
         Assert.Equal(clsExtrusion.enmZdefinition.ABOVELAYER, .Shape.Extrusions(0).zMaxDef)
         ' Owner, z definition, the 2.5 offset and the top side all return to their loaded values.
         Assert.Equal(2.5, .Shape.Extrusions(0).zMaxOffset)
         Assert.True(.Instances(0).OnTop)
      End With

      ctl = LoadOutline(objRevision, clsBaseComponent.ComponentType.cmpRouteKeepOut)
      ' For route keepouts the side list also sets RoutingLayerType. Index 3 gives FrontSurface,
      ' and index 1 gives NonMetalized and moves the instance off the top.
      ctl.cboSide.SelectedIndex = 3
      Assert.Equal(clsKeepout.RoutingLayers.FrontSurface, objBoard.RouteKeepOuts(0).RoutingLayerType)
      ctl.cboSide.SelectedIndex = 1
      Assert.Equal(clsKeepout.RoutingLayers.NonMetalized, objBoard.RouteKeepOuts(0).RoutingLayerType)
      Assert.False(objBoard.RouteKeepOuts(0).Instances(0).OnTop)
      ' Filter index 1 marks the keepout as filtered out.
      ctl.cboFilter.SelectedIndex = 1
      Assert.True(objBoard.RouteKeepOuts(0).IsFilteredOut)
      ' SaveUDT prompts because of these edits, and answering No restores Both, the top side and
      ' the filter.
      Assert.NotNull(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveUDT(objRevision, clsBaseComponent.ComponentType.cmpRouteKeepOut, 0, 0))))
      Assert.Equal(clsKeepout.RoutingLayers.Both, objBoard.RouteKeepOuts(0).RoutingLayerType)
      Assert.True(objBoard.RouteKeepOuts(0).Instances(0).OnTop)
      Assert.False(objBoard.RouteKeepOuts(0).IsFilteredOut)
      ' After the restore nothing differs from load, so a second save asks nothing.
      Assert.Null(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveUDT(objRevision, clsBaseComponent.ComponentType.cmpRouteKeepOut, 0, 0))))

      ctl = LoadOutline(objRevision, clsBaseComponent.ComponentType.cmpOtherOutline)
      ctl.txtIdentifier.Text = "Fan area"
      ctl.cboSide.SelectedIndex = 1
      Assert.Equal("Fan area", objBoard.OtherOutlines(0).Name)
      ' The second side on an other outline leaves its offset at -12.
      Assert.Equal(-12, objBoard.OtherOutlines(0).Shape.Extrusions(0).zMaxOffset, 9)
      ' A fresh load shows the bottom side for this kind as well.
      Assert.Equal(1, LoadOutline(objRevision, clsBaseComponent.ComponentType.cmpOtherOutline).cboSide.SelectedIndex)

      ctl = LoadOutline(objRevision, clsBaseComponent.ComponentType.cmpTraceKeepOuts)
      ctl.cboSide.SelectedIndex = 3
      ' Trace keepouts also map side index 3 to FrontSurface; FirstOutline here only reads back
      ' the outline that LoadOutline made sure exists.
      Assert.Equal(clsKeepout.RoutingLayers.FrontSurface, FirstOutline(objRevision, clsBaseComponent.ComponentType.cmpTraceKeepOuts).RoutingLayerType)
   End Sub

   ''' <summary>
   ''' U1, the instance the example opens.
   ''' </summary>
   Private Shared Function LoadInstance(ByVal objRevision As clsRevision, Optional ByVal configs As Boolean = False) As ctlInstance
      Dim ctl As New ctlInstance
      ' SetConfigNamesAndValues is called before LoadObjECAD; without it the configuration list
      ' holds only NA.
      If configs Then ctl.SetConfigNamesAndValues()
      ' Component 1, instance 0 is U1. The fifth argument turns on instant changes, as the later
      ' load with False shows edits staying in the panel.
      Assert.True(ctl.LoadObjECAD(objRevision, 1, 0, True, True, 0))
      Return ctl
   End Function

   <Theory>
   <InlineData(False)>
   <InlineData(True)>
   Public Sub Instance_LoadObjECAD_ShowsAndEditsWriteThrough(ByVal thou As Boolean)
      Dim objRevision As clsRevision = Sample(thou).latest
      Dim f As Double = If(thou, 0.0254, 1)
      ' This is the same instance the panel loads, so edits can be checked directly on the model
      ' object.
      Dim objInstance As clsInstance = objRevision.objECAD.Boards(0).Components(1).Instances(0)
      ' The change note is set before loading so that the panel picks it up.
      objInstance.EDMDChangeNote = "Moved"
      Dim ctl As ctlInstance = LoadInstance(objRevision)
      Assert.Equal("IC-OPAMP", ctl.txtPartNumber.Text)
      Assert.Equal("U1", ctl.txtRefDes.Text)
      Assert.Equal({0, 0, 0, 0}, {ctl.cboFilter.SelectedIndex, ctl.cboPlacement.SelectedIndex, ctl.cboSide.SelectedIndex, ctl.cboLayer.SelectedIndex})
      Assert.Equal("Unowned", ctl.cboOwner.Text)
      Assert.Equal({"Top (Electrical)", "Core (Non-electrical)", "Bottom (Electrical)"}, ctl.cboLayer.Items.Cast(Of String))
      Assert.Equal(0D, ctl.numAngle.Value)
      Assert.Equal(CDec(30 / f), ctl.numCptX.Value)
      Assert.Equal(CDec(20 / f), ctl.numCptY.Value)
      Assert.Equal(0D, ctl.numOffset.Value)
      Assert.Equal((objInstance.ZAbs / f).ToString, ctl.txtCptZ.Text)
      ' U1 sits at 1.6 mm, on the top side with no offset.
      Assert.Equal(1.6, objInstance.ZAbs, 9)
      Assert.Equal("1.75", ctl.txtHeight.Text)
      Assert.Equal("Moved", ctl.txtChangeNote.Text)
      ' The X label is red while Y keeps the default text color.
      Assert.Equal(Color.Red, ctl.lblCptX.ForeColor)
      Assert.Equal(SystemColors.ControlText, ctl.lblCptY.ForeColor)

      Dim refDes As New List(Of Boolean)
      Dim nFieldChanged As Integer
      ' Recalculated carries a flag, and the RefDes edit raises it with True.
      AddHandler ctl.Recalculated, Sub(changed As Boolean) refDes.Add(changed)
      AddHandler ctl.FieldChanged, Sub() nFieldChanged += 1
      ctl.txtRefDes.Text = "U7"
      Assert.Equal("U7", objInstance.RefDes)
      Assert.Equal({True}, refDes)
      ' The same edit also raises FieldChanged exactly once.
      Assert.Equal(1, nFieldChanged)
      ctl.txtPartNumber.Text = "IC-2"
      ctl.cboFilter.SelectedIndex = 1
      ctl.cboPlacement.SelectedIndex = 1
      ctl.cboOwner.SelectedItem = "ECAD"
      ctl.numAngle.Value = 45
      ctl.numCptY.Value = CDec(25 / f)
      ctl.txtHeight.Text = "2"
      Assert.Equal("IC-2", objInstance.PartNumber)
      Assert.True(objInstance.IsFilteredOut)
      Assert.Equal(clsInstance.InstancePlacement.eUnPlaced, objInstance.Placement)
      Assert.Equal(clsInstance.InstanceOwner.eECAD, objInstance.Owner)
      Assert.Equal(45, objInstance.Rotation)
      Assert.Equal(25, objInstance.Ypos, 9)
      Assert.Equal(2, objInstance.InstanceHeight)
      ' A 0.5 mm offset on the top side lifts ZAbs from 1.6 to 2.1, and the shown z follows in the
      ' display unit.
      ctl.numOffset.Value = CDec(0.5 / f)
      Assert.Equal(0.5, objInstance.Zpos, 9)
      Assert.Equal(2.1, objInstance.ZAbs, 9)
      Assert.Equal((objInstance.ZAbs / f).ToString, ctl.txtCptZ.Text)
      ctl.cboSide.SelectedIndex = 1
      Assert.False(objInstance.OnTop)
      ' Moving to the bottom side changes ZAbs to 1.065, and the shown z is updated to match.
      Assert.Equal(1.065, objInstance.ZAbs, 9)
      Assert.Equal((objInstance.ZAbs / f).ToString, ctl.txtCptZ.Text)
      ctl.cboLayer.SelectedIndex = 2
      Assert.Equal(2, objInstance.Layer)
      ' Layer index 2, Bottom (Electrical), gives a ZAbs of -0.5.
      Assert.Equal(-0.5, objInstance.ZAbs, 9)
      Assert.Equal((objInstance.ZAbs / f).ToString, ctl.txtCptZ.Text)
      ' An angle box emptied by typing stores 0 with the next edit.
      ctl.numAngle.Controls.OfType(Of TextBox).Single.Text = ""
      ctl.numCptX.Value = CDec(31 / f)
      Assert.Equal(0.0, objInstance.Rotation)
      Assert.Equal(31, objInstance.Xpos, 9)
      ' A letter or a lone point in the height box keeps the stored height.
      ctl.txtHeight.Text = "a"
      ctl.txtHeight.Text = "."
      Assert.Equal(2, objInstance.InstanceHeight)

      ' Loaded without instant changes, an edit stays in the panel.
      Dim ctlLater As New ctlInstance
      Assert.True(ctlLater.LoadObjECAD(objRevision, 1, 0, True, False, 0))
      ctlLater.txtRefDes.Text = "U8"
      Assert.Equal("U7", objInstance.RefDes)
   End Sub

   <Fact>
   Public Sub Instance_MoveCarriesHoles_RejectAndSaveRestore()
      Dim objRevisions As clsECADRevisions = Sample(True)
      Dim objRevision As clsRevision = objRevisions.latest
      ' MoveComponents lives on the shared options instance; this test sets it and sets it back at
      ' the end.
      cwOPTDEF.clsOptions.Instance.MoveComponents = True
      Dim ctl As ctlInstance = LoadInstance(objRevision)
      ' 35 / 0.0254 mils is 35 mm, which moves U1 from 30 to 35.
      ctl.numCptX.Value = CDec(35 / 0.0254)
      Dim objHole As clsHole = objRevision.objECAD.Boards(0).PlatedHoles(0)
      ' The first plated hole moves with U1 by the same 5 mm, from 32 to 37, and keeps Y at 22.
      Assert.Equal(37, objHole.Xpos, 9)
      Assert.Equal(22, objHole.Ypos, 9)
      ctl.numAngle.Value = 90
      ' Turning U1 by 90 degrees about (35, 20) takes the hole's offset (2, 2) to (-2, 2). The
      ' hole lands at (33, 22), and its own rotation becomes 90.
      Assert.Equal(33, objHole.Xpos, 9)
      Assert.Equal(22, objHole.Ypos, 9)
      Assert.Equal(90, objHole.Instances(0).Location.Rotation, 9)
      ' The second plated hole stays at 40 while U1 moves.
      Assert.Equal(40, objRevision.objECAD.Boards(0).PlatedHoles(1).Xpos)

      Dim events As New List(Of String)
      AddHandler ctl.ClearSelectedInstances, Sub() events.Add("clear")
      AddHandler ctl.Recalculated, Sub(changed As Boolean) events.Add("recalculated " & changed)
      AddHandler ctl.CloseControl, Sub() events.Add("close")
      Dim objEdited As clsUDTDEF = objRevision.objECAD
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      ' Reject clears the selected instances, raises Recalculated with False and then closes, in
      ' that order.
      Assert.Equal({"clear", "recalculated False", "close"}, events)
      ' After reject, latest holds a different model object from objEdited, so the checks below go
      ' through objRevisions.latest.
      Assert.NotSame(objEdited, objRevisions.latest.objECAD)
      With objRevisions.latest.objECAD.Boards(0)
         Assert.Equal(30, .Components(1).Instances(0).Xpos)
         Assert.Equal(0, .Components(1).Instances(0).Rotation)
         Assert.Equal(1.6, .Components(1).Instances(0).ZAbs, 9)
         Assert.Equal(32, .PlatedHoles(0).Xpos)
         Assert.Equal(22, .PlatedHoles(0).Ypos)
      End With

      cwOPTDEF.clsOptions.Instance.MoveComponents = False
      ctl = LoadInstance(objRevision)
      AddHandler ctl.Recalculated, Sub(changed As Boolean) events.Add("recalculated " & changed)
      AddHandler ctl.CloseControl, Sub() events.Add("close")
      ctl.numCptX.Value = CDec(34 / 0.0254)
      ' With MoveComponents off, moving U1 to 34 mm leaves the hole at 32.
      Assert.Equal(32, objRevision.objECAD.Boards(0).PlatedHoles(0).Xpos)
      ctl.txtRefDes.Text = "U9"
      events.Clear()
      Assert.NotNull(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveObjECAD())))
      ' A save answered No raises only Recalculated with True, and no CloseControl, unlike reject.
      Assert.Equal({"recalculated True"}, events)
      ' Both the RefDes and the X position are back to their loaded values.
      Assert.Equal("U1", objRevisions.latest.objECAD.Boards(0).Components(1).Instances(0).RefDes)
      Assert.Equal(30, objRevisions.latest.objECAD.Boards(0).Components(1).Instances(0).Xpos)
      ' With everything restored, a second save does not prompt.
      Assert.Null(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveObjECAD())))
      cwOPTDEF.clsOptions.Instance.MoveComponents = True
   End Sub

   <Fact>
   Public Sub Instance_Configuration_SetsAndFollowsHeight()
      ' The example turns the configurations on for a component that has them.
      Using frm As New example.MainForm
         frm.ShowPanel("Instance")
         ' The example form hosts the panel inside its single Panel, and that hosted panel already
         ' lists Low and High with High chosen.
         Dim ctlHosted As ctlInstance = frm.Controls.OfType(Of Panel).Single.Controls.OfType(Of ctlInstance).Single
         Assert.Equal({"Low", "High"}, ctlHosted.cboConfig.Items.Cast(Of String))
         Assert.Equal("High", ctlHosted.cboConfig.Text)
      End Using
      Dim objRevision As clsRevision = Sample().latest
      Dim objInstance As clsInstance = objRevision.objECAD.Boards(0).Components(1).Instances(0)
      ' Loaded without SetConfigNamesAndValues, the configuration list holds only NA.
      Assert.Equal({"NA"}, LoadInstance(objRevision).cboConfig.Items.Cast(Of String))
      Dim ctl As ctlInstance = LoadInstance(objRevision, True)
      Assert.Equal({"Low", "High"}, ctl.cboConfig.Items.Cast(Of String))
      ' High is chosen at load because it matches U1's loaded height of 1.75.
      Assert.Equal("High", ctl.cboConfig.Text)
      ' Picking Low writes its height, 1.2, to the box and to the instance.
      ctl.cboConfig.SelectedIndex = 0
      Assert.Equal("1.2", ctl.txtHeight.Text)
      Assert.Equal(1.2, objInstance.InstanceHeight)
      ctl.txtHeight.Text = "3"
      Assert.Equal(3, objInstance.InstanceHeight)
      ' A typed height that matches no configuration switches the choice to NA.
      Assert.Equal("NA", ctl.cboConfig.Text)
      ctl.txtHeight.Text = "1.75"
      ' Typing 1.75 again selects High, so the choice follows the height box.
      Assert.Equal("High", ctl.cboConfig.Text)
   End Sub
End Class
