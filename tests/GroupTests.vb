''' <summary>
''' Checks the group panel, which turns the entries of selectedItems into rows, with one list view
''' for each kind of item. The panel shows tabs only for lists that got rows and raises
''' SelectComponent with a row's Tag. Sel builds the selection entries, and Texts reads each list's
''' first column for comparison. The tests cover loading, rereading the model through
''' RefreshCurrentView, row clicks and header sorting, and header counts that match cell counts.
''' </summary>
Public Class GroupTests
   ''' <summary>
   ''' Builds one selection entry. revisionID defaults to 0, and only the note entry below passes a
   ''' different revision.
   ''' </summary>
   Private Shared Function Sel(ByVal nodeType As String, ByVal cptID As Integer, Optional ByVal revisionID As Integer = 0) As clsSelectedItem
      Return New clsSelectedItem With {.nodeType = nodeType, .cptID = cptID, .revisionID = revisionID}
   End Function

   ''' <summary>
   ''' Returns the first-column text of each row in display order, so a re-sort shows up in the
   ''' result.
   ''' </summary>
   Private Shared Function Texts(ByVal lv As ListView) As String()
      Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
   End Function

   <Fact>
   Public Sub LoadObjECAD_ListsEachSelectedItemUnderItsTab()
      Dim objRevisions As clsECADRevisions = Sample()
      ' A whole group, a single note of the older revision, an empty group and a single trace.
      objRevisions.selectedItems = {Sel("CO", 0), Sel("NN", 1, 2), Sel("TK", 0), Sel("TR", 2)}
      Dim ctl As New ctlGroup
      Dim raised As clsSelectedItem = Nothing
      AddHandler ctl.SelectComponent, Sub(ByRef objItem As clsSelectedItem) raised = objItem
      ' This load passes True twice, and the SelectComponent event checked at the end of this
      ' block is raised during it.
      Assert.True(ctl.LoadObjECAD(objRevisions, True, True))
      Assert.Equal({"R1", "R2", "U1", "FID1"}, Texts(ctl.lvComponents))
      Dim objR2 As clsSelectedItem = ctl.lvComponents.Items(1).Tag
      ' Each row's Tag is its own selection entry with the component and instance filled in; here
      ' R2 carries cptID 1 and instID 2.
      Assert.Equal({1, 2}, {objR2.cptID, objR2.instID})
      ' U1, the third row, reads Unowned in its fourth cell.
      Assert.Equal("Unowned", ctl.lvComponents.Items(2).SubItems(3).Text)
      Assert.Equal({"Rev 2"}, Texts(ctl.lvAnnotations))
      Assert.Equal({"NET2"}, Texts(ctl.lvTraces))
      ' Only the lists that got rows have tabs, in this order; the empty TK group adds none.
      Assert.Equal({ctl.tbComponents, ctl.tbAnnotations, ctl.tbTraces}, ctl.tabControl.TabPages.Cast(Of TabPage))
      Assert.Same(ctl.tbTraces, ctl.tabControl.SelectedTab)
      Assert.True(ctl.lvTraces.Items(0).Selected)
      ' The row that ends up selected passes the same entry object that SelectComponent raised.
      Assert.Same(ctl.lvTraces.Items(0).Tag, raised)

      ' There is only one via.
      objRevisions.selectedItems = {Sel("VA", 2)}
      Dim loaded As Boolean = True
      ' Index 2 is past the only via, so a message is answered OK and the load returns False.
      Assert.NotNull(Answer(DialogResult.OK, Sub() loaded = ctl.LoadObjECAD(objRevisions, True, False)))
      Assert.False(loaded)

      ' The route keepout is ECAD owned, as its panel shows it.
      objRevisions.selectedItems = {Sel("RK", 0)}
      Assert.True(ctl.LoadObjECAD(objRevisions, True, False))
      ' The owner sits in the second column of the outline list.
      Assert.Equal("ECAD", ctl.lvOutlines.Items(0).SubItems(1).Text)
   End Sub

   <Fact>
   Public Sub RefreshCurrentView_RereadsTheRowsFromTheModel()
      Try
         ' Units show as mils here. The Finally puts the shared options instance back to English
         ' even when an assertion fails, so later tests are not affected.
         Dim objRevisions As clsECADRevisions = Sample(thou:=True)
         objRevisions.selectedItems = {Sel("NN", 0), Sel("VA", 0)}
         Dim ctl As New ctlGroup
         Assert.True(ctl.LoadObjECAD(objRevisions, True, False))
         ' The model is edited after loading, and the asserts rely on RefreshCurrentView to show
         ' the new values.
         objRevisions.latest.objECAD.Boards(0).Notes(0).Text = "Edited"
         objRevisions.latest.objECAD.Boards(0).Vias(0).Xpos = 2.54
         ctl.RefreshCurrentView()
         Assert.Equal({"Edited"}, Texts(ctl.lvAnnotations))
         Assert.Equal("X (mils)", ctl.lvVias.Columns(1).Text)
         ' 2.54 mm divided by 0.0254 mm per mil shows as 100.
         Assert.Equal("100", ctl.lvVias.Items(0).SubItems(1).Text)
      Finally
         cwOPTDEF.clsOptions.Instance.DisplayUnits = cwOPTDEF.clsOptions.SizeUnit_enum.English
      End Try
   End Sub

   <Fact>
   Public Sub ClickingRowsAndHeaders_SelectsAndSorts()
      Dim objRevisions As clsECADRevisions = Sample()
      objRevisions.selectedItems = {Sel("CO", 0)}
      ' The control sits on a shown form so that the list view has a window handle for selection
      ' and clicks.
      Using frm As New Form
         Dim ctl As New ctlGroup
         frm.Controls.Add(ctl)
         frm.Show()
         Assert.True(ctl.LoadObjECAD(objRevisions, False, False))
         Dim raised As clsSelectedItem = Nothing
         ' The handler is added after loading, so only the clicks below can set raised.
         AddHandler ctl.SelectComponent, Sub(ByRef objItem As clsSelectedItem) raised = objItem
         ctl.lvComponents.Items(2).Selected = True
         ' A click with row 2 selected raises that row's entry, which carries cptID 2.
         Click(ctl.lvComponents)
         Assert.Same(ctl.lvComponents.Items(2).Tag, raised)
         Assert.Equal(2, raised.cptID)
         ' A ctrl-click on the only selected row leaves nothing selected, and raises nothing.
         ctl.lvComponents.Items(2).Selected = False
         raised = Nothing
         Click(ctl.lvComponents)
         Assert.Null(raised)

         ' OnColumnClick is protected, so reflection invokes it to stand in for a header click.
         Dim columnClick As Reflection.MethodInfo = GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
         columnClick.Invoke(ctl.lvComponents, {New ColumnClickEventArgs(0)})
         ' The first click on column 0 sorts names in ascending order, and the second click
         ' reverses them.
         Assert.Equal({"FID1", "R1", "R2", "U1"}, Texts(ctl.lvComponents))
         columnClick.Invoke(ctl.lvComponents, {New ColumnClickEventArgs(0)})
         Assert.Equal({"U1", "R2", "R1", "FID1"}, Texts(ctl.lvComponents))
      End Using
   End Sub

   ''' <summary>
   ''' Each list's headers match the cells of its rows: component columns follow ShowPositionInfo,
   ''' outline columns the kind listed, and the via diameters stand under their own names.
   ''' </summary>
   <Fact>
   Public Sub Headers_MatchTheCells()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim ctl As New ctlGroup
      ' Both values of the second argument are loaded, because the component columns depend on it.
      For Each show As Boolean In {True, False}
         objRevisions.selectedItems = {Sel("CO", 1)}
         Assert.True(ctl.LoadObjECAD(objRevisions, show, False))
         Assert.Equal(ctl.lvComponents.Columns.Count, ctl.lvComponents.Items(0).SubItems.Count)
      Next
      ' Each outline kind is loaded in turn, and the column count must match the cells every time.
      For Each kind As String In {"RK", "CK", "VK"}
         objRevisions.selectedItems = {Sel(kind, 1)}
         Assert.True(ctl.LoadObjECAD(objRevisions, True, False))
         Assert.Equal(ctl.lvOutlines.Columns.Count, ctl.lvOutlines.Items(0).SubItems.Count)
      Next
      objRevisions.selectedItems = {Sel("VA", 1)}
      Assert.True(ctl.LoadObjECAD(objRevisions, True, False))
      ' The via hole diameter is in the fourth column, shown in mm under the default units.
      Assert.Equal("Hole Diameter (mm)", ctl.lvVias.Columns(3).Text)
      Assert.Equal("0.3", ctl.lvVias.Items(0).SubItems(3).Text)
   End Sub
End Class
