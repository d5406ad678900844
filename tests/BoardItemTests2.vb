''' <summary>
''' The filled-area, note, via and hole panels on the example's sample board, in both display units.
''' </summary>
Public Class BoardItemTests2

   ''' <summary>
   ''' Millimetres per display unit: 0.0254 in thou, 1 in millimetres. Values shown in a box are the
   ''' stored values divided by this.
   ''' </summary>
   Private Shared Function Factor(ByVal thou As Boolean) As Double
      Return If(thou, 0.0254, 1.0)
   End Function

   <Fact>
   Public Sub FilledArea_EditsWriteThrough_RejectNoRestoresNameAndFilter()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim objArea As clsFilledArea = objRevisions.latest.objECAD.Boards(0).FilledAreas(0)
      Dim ctl As New ctlFilledArea
      Dim nRecalc As Integer
      Dim closed As Boolean
      AddHandler ctl.Recalculated, Sub() nRecalc += 1
      AddHandler ctl.CloseControl, Sub() closed = True
      Assert.True(ctl.LoadUDT(objRevisions.latest, 0, 0))
      Assert.Equal("GND", ctl.txtAreaName.Text)
      Assert.Equal(0, ctl.cboFilter.SelectedIndex)
      Assert.Equal("Bottom (Electrical)", ctl.txtLayer.Text)
      ' Loading fills the boxes without raising Recalculated.
      Assert.Equal(0, nRecalc)

      ctl.txtAreaName.Text = "AGND"
      ctl.cboFilter.SelectedIndex = 1
      Assert.Equal("AGND", objArea.Name)
      Assert.True(objArea.IsFilteredOut)
      ' Answering No restores the name and filter and closes the panel. That makes three
      ' recalculations: the name edit, the filter edit and the reject.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      Assert.Equal("GND", objArea.Name)
      Assert.False(objArea.IsFilteredOut)
      Assert.Equal(3, nRecalc)
      Assert.True(closed)
   End Sub

   <Theory, InlineData(False), InlineData(True)>
   Public Sub Note_ShownInDisplayUnits_EditsWriteThrough_RejectNoRestores(ByVal thou As Boolean)
      Dim objRevisions As clsECADRevisions = Sample(thou)
      Dim f As Double = Factor(thou)
      Dim objBoard As clsBoard = objRevisions.latest.objECAD.Boards(0)
      objBoard.Notes(0).Font = ""
      Dim ctl As New ctlText
      Assert.True(ctl.LoadUDT(objRevisions.latest, 0, 0))
      Assert.EndsWith(If(thou, "(mils)", "(mm)"), ctl.lblHeight.Text)
      Assert.Equal(20 / f, CDbl(ctl.numCptX.Value), 6)
      Assert.Equal(1.5 / f, CDbl(ctl.numHeight.Value), 6)
      Assert.Equal("Rev 3", ctl.txtText.Text)
      Assert.Equal("(Default)", ctl.txtFont.Text)

      ' A value of 10 / f in the box is stored as 10 mm. In thou that is 393.7 in the box and 10
      ' on the note.
      ctl.numCptY.Value = CDec(10 / f)
      ctl.numHeight.Value = CDec(2 / f)
      ctl.txtText.Text = "Rev 4"
      ctl.cboFilter.SelectedIndex = 1
      Assert.Equal(10, objBoard.Notes(0).Ypos, 6)
      Assert.Equal(2, objBoard.Notes(0).Height, 6)
      Assert.Equal("Rev 4", objBoard.Notes(0).Text)
      Assert.True(objBoard.Notes(0).IsFilteredOut)
      ' The note goes back to its loaded Y of 35 mm, height 1.5, text "Rev 3" and unfiltered.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      With objBoard.Notes(0)
         Assert.Equal(35, .Ypos, 6)
         Assert.Equal(1.5, .Height, 6)
         Assert.Equal("Rev 3", .Text)
         Assert.Equal("", .Font)
         Assert.False(.IsFilteredOut)
      End With
   End Sub

   <Theory, InlineData(False), InlineData(True)>
   Public Sub Via_ShowsDiametersAndZ_EditsWriteThrough_RejectNoRestores(ByVal thou As Boolean)
      Dim objRevisions As clsECADRevisions = Sample(thou)
      Dim f As Double = Factor(thou)
      Dim objBoard As clsBoard = objRevisions.latest.objECAD.Boards(0)
      Dim ctl As New ctlVia
      Assert.True(ctl.LoadUDT(objRevisions.latest, 0, 0))
      Assert.Equal("V1", ctl.txtName.Text)
      Assert.Equal(25 / f, CDbl(ctl.numCptX.Value), 6)
      Assert.Equal(0.6 / f, CDbl(ctl.numDiameter.Value), 6)
      Assert.Equal(0.3 / f, CDbl(ctl.numHoleDiameter.Value), 6)
      Assert.Equal("0", ctl.txtZmin.Text)
      ' zMax is shown in display units as plain text, so 1.6 mm becomes 1.6 / 0.0254 in thou.
      Assert.Equal((1.6 / f).ToString, ctl.txtZmax.Text)
      Assert.Equal("Bottom of layer Bottom", ctl.txtZminDef.Text)
      Assert.Equal("Top of layer Top", ctl.txtZmaxDef.Text)

      ctl.txtName.Text = "V9"
      ctl.numCptX.Value = CDec(30 / f)
      ' The outer diameter is written to the first extrusion's segment and the hole diameter to
      ' the second.
      ctl.numDiameter.Value = CDec(0.8 / f)
      ctl.numHoleDiameter.Value = CDec(0.4 / f)
      ctl.cboFilter.SelectedIndex = 1
      With objBoard.Vias(0)
         Assert.Equal("V9", .Name)
         Assert.Equal(30, .Xpos, 6)
         Assert.Equal(0.8, .Shape.Extrusions(0).LineSegments(0).Diameter, 6)
         Assert.Equal(0.4, .Shape.Extrusions(1).LineSegments(0).Diameter, 6)
         Assert.True(.IsFilteredOut)
      End With
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      With objBoard.Vias(0)
         Assert.Equal("V1", .Name)
         Assert.Equal(25, .Xpos, 6)
         Assert.Equal(0.6, .Shape.Extrusions(0).LineSegments(0).Diameter, 6)
         Assert.Equal(0.3, .Shape.Extrusions(1).LineSegments(0).Diameter, 6)
         Assert.False(.IsFilteredOut)
      End With
   End Sub

   ''' <summary>
   ''' A via with one extrusion: the write-back loop must stop at the last extrusion.
   ''' </summary>
   <Fact>
   Public Sub Via_OneExtrusionWithOffset_ShowsOffsetDefinition_EditWrites()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim objVia As clsVia = objRevisions.latest.objECAD.Boards(0).Vias(0)
      ' Only the first extrusion is kept. The panel then disables the hole diameter and must still
      ' write the name back.
      objVia.Shape.Extrusions = {objVia.Shape.Extrusions(0)}
      objVia.Shape.Extrusions(0).zMaxOffset = 0.1
      Dim ctl As New ctlVia
      Assert.True(ctl.LoadUDT(objRevisions.latest, 0, 0))
      ' A nonzero offset is added to the text of the definition, and to zMax: 1.6 + 0.1 = 1.7 mm.
      Assert.Equal("Top of layer Top, offset 0.1 mm", ctl.txtZmaxDef.Text)
      Assert.Equal(1.7, CDbl(ctl.txtZmax.Text), 6)
      Assert.False(ctl.numHoleDiameter.Enabled)
      ctl.txtName.Text = "V2"
      Assert.Equal("V2", objVia.Name)
   End Sub

   <Theory, InlineData(False, True), InlineData(True, False)>
   Public Sub Hole_ShowsHole_EditsWriteThrough_SaveNoRestores(ByVal thou As Boolean, ByVal plated As Boolean)
      Dim objRevisions As clsECADRevisions = Sample(thou)
      Dim f As Double = Factor(thou)
      Dim objBoard As clsBoard = objRevisions.latest.objECAD.Boards(0)
      ' One case takes a plated hole and the other a non-plated one. The plated case is in
      ' millimetres and the other in thou.
      Dim objHole As clsHole = If(plated, objBoard.PlatedHoles(0), objBoard.NonPlatedHoles(0))
      Dim ctl As New ctlHole
      Dim nNamed As Integer
      AddHandler ctl.UpdateHoleName, Sub() nNamed += 1
      Assert.True(ctl.LoadUDT(objRevisions.latest, 0, plated, 0))
      ' Loaded values: the plated hole is at X 32 with 1.0 mm diameter, and the non-plated one at
      ' X 4 with 3.2 mm.
      Assert.Equal(If(plated, 32, 4) / f, CDbl(ctl.numCptX.Value), 6)
      Assert.Equal(If(plated, 1.0, 3.2) / f, CDbl(ctl.numDiameter.Value), 6)
      Assert.Equal(If(plated, "U1", "MOUNT"), ctl.txtAssPart.Text)
      Assert.Equal(0, ctl.cboHoleType.SelectedIndex)
      Assert.Equal(If(plated, 0, 1), ctl.cboHoleOwner.SelectedIndex)
      Assert.Equal(If(plated, "Extrusion", "Solid Body"), ctl.txtExtrudeType.Text)
      ' Only the non-plated hole shows a zMax, at 1.6 mm in display units. Only the plated one has
      ' a change note.
      Assert.Equal(If(plated, "", (1.6 / f).ToString), ctl.txtZmax.Text)
      Assert.Equal(If(plated, "Moved 2 mm up", ""), ctl.txtChangeNote.Text)

      Click(ctl.numCptX)
      ctl.numCptX.Value = CDec(50 / f)
      ctl.numDiameter.Value = CDec(2 / f)
      ' Type index 2 stores TOOL, and owner index 2 stores UNOWNED.
      ctl.cboHoleType.SelectedIndex = 2
      ctl.cboHoleOwner.SelectedIndex = 2
      ctl.cboFilter.SelectedIndex = 1
      ctl.txtCustomName.Text = "Fixing"
      ' Setting the custom name raises UpdateHoleName once.
      Assert.Equal(1, nNamed)
      Assert.Equal(50, objHole.Xpos, 6)
      Assert.Equal(2, objHole.Shape.Extrusions(0).LineSegments(0).Diameter, 6)
      Assert.Equal(clsHole.enmHoleType.TOOL, objHole.HoleType)
      Assert.Equal(clsHole.enmHoleOwner.UNOWNED, objHole.HoleOwner)
      Assert.True(objHole.IsFilteredOut)
      Assert.Equal("Fixing", objHole.customName)

      ' SaveUDT answered with No returns True and puts back every edited field, including the
      ' empty custom name.
      Assert.NotNull(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveUDT())))
      With If(plated, objBoard.PlatedHoles(0), objBoard.NonPlatedHoles(0))
         Assert.Equal(If(plated, 32, 4), .Xpos, 6)
         Assert.Equal(If(plated, 1.0, 3.2), .Shape.Extrusions(0).LineSegments(0).Diameter, 6)
         Assert.Equal(clsHole.enmHoleType.MTG_HOLE, .HoleType)
         Assert.Equal(If(plated, clsHole.enmHoleOwner.ECAD, clsHole.enmHoleOwner.MCAD), .HoleOwner)
         Assert.False(.IsFilteredOut)
         Assert.Null(.customName)
      End With

      ' An edit from the keyboard or the wheel, with no click in the box, also asks on reject.
      Assert.True(ctl.LoadUDT(objRevisions.latest, 0, plated, 0))
      ctl.numCptY.Value = CDec(5 / f)
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      ' A Y edit with no click is also undone by the reject. The hole goes back to 22 (plated) or
      ' 36 (non-plated).
      Assert.Equal(If(plated, 22, 36), If(plated, objBoard.PlatedHoles(0), objBoard.NonPlatedHoles(0)).Ypos, 6)
   End Sub

   ''' <summary>
   ''' Panels built before the units option changes name the new units once they load an item.
   ''' </summary>
   <Fact>
   Public Sub PanelsBuiltBeforeAUnitsChange_NameTheNewUnits()
      ' The panels are built while the options are in millimetres. The next Sample call switches
      ' them to thou before any load.
      Sample()
      Dim ctlHl As New ctlHole
      Dim ctlLy As New ctlLayer
      Dim ctlOl As New ctlOutline
      Dim objRevision As clsRevision = Sample(True).latest
      Assert.True(ctlHl.LoadUDT(objRevision, 0, False, 0))
      Assert.True(ctlLy.LoadUDT(objRevision, 0, 0))
      Assert.True(ctlOl.LoadUDT(objRevision, clsBaseComponent.ComponentType.cmpCompKeepOut, 0, 0))
      ' Each unit label must end in "(mils)" after the load, not keep the unit in force when the
      ' panel was built.
      For Each lbl As Label In {ctlHl.lblHoleX, ctlHl.lblHoleY, ctlHl.lblDiameter, ctlHl.lblZmin, ctlHl.lblZmax, ctlLy.lblzMin, ctlLy.lblzMax, ctlOl.lblHeight, ctlOl.lblZmin, ctlOl.lblZmax}
         Assert.EndsWith("(mils)", lbl.Text)
      Next
   End Sub

   ''' <summary>
   ''' An index past the end: every panel's LoadUDT returns False and later typing leaves the board
   ''' as it was.
   ''' </summary>
   <Fact>
   Public Sub LoadUDT_IndexPastEnd_ReturnsFalse_LaterEditsChangeNothing()
      ' The sample board has one item in each list, so index 1 is past the end for every panel.
      Dim objRevisions As clsECADRevisions = Sample(True)
      Dim objBoard As clsBoard = objRevisions.latest.objECAD.Boards(0)
      Dim ctlArea As New ctlFilledArea
      Dim ctlNote As New ctlText
      Dim ctlV As New ctlVia
      Dim ctlHl As New ctlHole
      Assert.False(ctlArea.LoadUDT(objRevisions.latest, 1, 0))
      Assert.False(ctlNote.LoadUDT(objRevisions.latest, 1, 0))
      Assert.False(ctlV.LoadUDT(objRevisions.latest, 1, 0))
      Assert.False(ctlHl.LoadUDT(objRevisions.latest, 1, False, 0))
      ' Typing into panels whose load failed must not change the board's first items.
      ctlArea.txtAreaName.Text = "X"
      ctlNote.txtText.Text = "X"
      ctlV.txtName.Text = "X"
      ctlHl.txtCustomName.Text = "X"
      Assert.Equal("GND", objBoard.FilledAreas(0).Name)
      Assert.Equal("Rev 3", objBoard.Notes(0).Text)
      Assert.Equal("V1", objBoard.Vias(0).Name)
      Assert.Null(objBoard.NonPlatedHoles(0).customName)
   End Sub
End Class
