Imports cwOPTDEF
Imports Style = cwPropertiesCtl.ctlComponent.PropDisplayStyle

Public Class ComponentTests
   ' The display styles by value: 0 the default, 1 EDMD and 2 the CAD system's own.
   Private Const DefaultStyle As Style = 0
   Private Const EdmdStyle As Style = 1
   Private Const CadStyle As Style = 2

   ''' <summary>
   ''' The shared options instance, which the tests change and then reset by hand.
   ''' </summary>
   Private ReadOnly Property Options As clsOptionsData
      Get
         Return clsOptions.Instance
      End Get
   End Property

   ''' <summary>
   ''' The panel on a shown form, so Visible reads as a user sees it.
   ''' </summary>
   Private Function Shown(ByVal ctl As ctlComponent, ByVal mode As Style) As Form
      ' A tall form that the panel fits in. Controls on a form that is never shown report Visible
      ' as False.
      Dim frm As New Form With {.ClientSize = New Size(360, 700)}
      frm.Controls.Add(ctl)
      frm.Show()
      ctl.SetDisplayMode(mode)
      Return frm
   End Function

   ''' <summary>
   ''' Points the library at its own data for the action, then back at the shipped file.
   ''' </summary>
   Private Sub WithLibrary(ByVal lines As String(), ByVal action As Action)
      ' The library file is global state, so the old path is restored and the temporary file
      ' removed even if the action fails.
      Dim strOld As String = cwDatabase.clsLibrary.Instance.DataFile
      Dim strFile As String = IO.Path.GetTempFileName()
      IO.File.WriteAllLines(strFile, lines)
      Try
         cwDatabase.clsLibrary.Instance.DataFile = strFile
         action()
      Finally
         cwDatabase.clsLibrary.Instance.DataFile = strOld
         IO.File.Delete(strFile)
      End Try
   End Sub

   <Fact>
   Public Sub DisplayModes_ShowRowsAndSetEditable()
      Sample()
      Options.ShowLibraryOffsets = True
      Dim ctl As New ctlComponent
      ' Library mode shows the offsets and orientation and makes the offsets editable. It hides
      ' the instance count and keeps the build status disabled.
      Using frm As Form = Shown(ctl, Style.Library)
         ctl.EnableControl(True)
         Assert.False(ctl.txtInstances.Visible)
         Assert.True(ctl.txtXOffset.Visible AndAlso ctl.cbOrientation.Visible AndAlso ctl.picAccept.Visible)
         Assert.False(ctl.txtXOffset.ReadOnly)
         Assert.False(ctl.cboBuildStatus.Enabled)
         ' The default mode shows the instance count, hides the offset and orientation rows and
         ' makes the offsets read-only.
         ctl.SetDisplayMode(DefaultStyle)
         ctl.EnableControl(True)
         Assert.True(ctl.txtInstances.Visible)
         Assert.False(ctl.txtXOffset.Visible OrElse ctl.lblOrientation.Visible)
         Assert.True(ctl.txtXOffset.ReadOnly)
         Assert.True(ctl.cboBuildStatus.Enabled AndAlso ctl.picAccept.Enabled)
         ' EDMD mode hides accept and disables it. Reject stays and the package name is read-only.
         ctl.SetDisplayMode(EdmdStyle)
         ctl.EnableControl(True)
         Assert.False(ctl.picAccept.Visible OrElse ctl.picAccept.Enabled)
         Assert.True(ctl.picReject.Visible AndAlso ctl.picReject.Enabled)
         Assert.True(ctl.txtPackageName.ReadOnly)
         ' The CAD mode hides accept, reject and the instance count. The package name becomes
         ' editable, while device class and height stay read-only.
         ctl.SetDisplayMode(CadStyle)
         ctl.EnableControl(True)
         Assert.False(ctl.picAccept.Visible OrElse ctl.picReject.Visible OrElse ctl.txtInstances.Visible)
         Assert.False(ctl.txtPackageName.ReadOnly)
         Assert.True(ctl.txtDeviceClass.ReadOnly AndAlso ctl.numHeight.ReadOnly)
      End Using
      Options.ShowLibraryOffsets = False
   End Sub

   <Fact>
   Public Sub ShowEditAccept_FillsWritesThroughAndValidates()
      Dim objComp As clsComponent = Sample().latest.objECAD.Boards(0).Components(0)
      objComp.Name = ""
      objComp.RefDesPrefix = ""
      ' With no name set, the package name comes from the file name without folder, extension or
      ' spaces: "Parts/My Part.prt" gives "MyPart".
      objComp.CADPath = "Parts/My Part.prt"
      Dim ctl As New ctlComponent
      ctl.SetDisplayMode(DefaultStyle)
      Assert.True(ctl.ShowComponent(objComp, True))
      Assert.Equal("MyPart", ctl.txtPackageName.Text)
      Assert.Equal("R", ctl.txtRDSeed.Text)
      Assert.Equal("2", ctl.txtInstances.Text)
      Assert.Equal(0.45D, ctl.numHeight.Value)
      ctl.txtPartNumber.Text = "RES-22K"
      ' The part number is written to every instance of the component.
      Assert.True(objComp.Instances.All(Function(i) i.PartNumber = "RES-22K"))
      ctl.txtRDSeed.Text = "rn"
      ' The prefix is stored in upper case, so "rn" becomes "RN".
      Assert.Equal("RN", objComp.RefDesPrefix)
      ' In the default mode the X offset is read-only, so typing "3" leaves Shape.Xpos at 0. The
      ' height edit still reaches the extrusion's zMax.
      ctl.txtXOffset.Text = "3"
      ctl.numHeight.Value = 0.6D
      Assert.Equal(0.6, objComp.Shape.Extrusions(0).zMax, 9)
      Assert.Equal(0.0, objComp.Shape.Xpos)

      Dim nOK As Integer
      AddHandler ctl.OKButton, Sub() nOK += 1
      ' An empty device class gives a message answered with OK, and OKButton is not raised.
      ctl.txtDeviceClass.Text = ""
      Assert.NotNull(Answer(DialogResult.OK, Sub() Click(ctl.picAccept)))
      ctl.txtDeviceClass.Text = "Resistor"
      ' Prefix "RES" raises a question. Answering No stops the accept, and Yes raises OKButton
      ' once.
      ctl.txtRDSeed.Text = "RES"
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picAccept)))
      Assert.Equal(0, nOK)
      Answer(DialogResult.Yes, Sub() Click(ctl.picAccept))
      Assert.Equal(1, nOK)
   End Sub

   <Fact>
   Public Sub RejectAndSave_RestoreTheBackup()
      Dim objComp As clsComponent = Sample().latest.objECAD.Boards(0).Components(1)
      Dim ctl As New ctlComponent
      ctl.SetDisplayMode(DefaultStyle)
      ctl.ShowComponent(objComp, True)
      Assert.False(ctl.IsDirtyFlag())
      ctl.txtPackageName.Text = "SOIC8W"
      ctl.cboType.SelectedIndex = 1
      ctl.numHeight.Value = 2D
      ' After edits, IsDirty stays False while IsDirtyFlag turns True. The two report different
      ' things.
      Assert.False(ctl.IsDirty())
      Assert.True(ctl.IsDirtyFlag())
      Assert.NotNull(Answer(DialogResult.Yes, Sub() ctl.SaveComponent()))
      Assert.Equal("SOIC8W", objComp.Name)
      Dim nCancel As Integer
      AddHandler ctl.CancelButton, Sub() nCancel += 1
      ' A reject answered with No puts back the name, type, height and box texts from the backup,
      ' and raises CancelButton once.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      Assert.Equal("SOIC8", objComp.Name)
      Assert.Equal("SOIC8", ctl.txtPackageName.Text)
      Assert.Equal(clsBaseComponent.ComponentType.eComponent, objComp.Type)
      Assert.Equal(0, ctl.cboType.SelectedIndex)
      Assert.Equal(1.75, objComp.Height, 9)
      Assert.Equal(1, nCancel)

      ' Loaded with False this time, the part-number edit makes IsDirty True. Save answered with
      ' No sets the box back to "IC-OPAMP".
      ctl.ShowComponent(objComp, False)
      ctl.txtPartNumber.Text = "OTHER"
      Assert.True(ctl.IsDirty())
      Answer(DialogResult.No, Sub() ctl.SaveComponent())
      Assert.Equal("IC-OPAMP", ctl.txtPartNumber.Text)
   End Sub

   <Fact>
   Public Sub ThermalProperties_RowsFilledFromLibraryOrPartFileAndWritten()
      Dim objComp As clsComponent = Sample().latest.objECAD.Boards(0).Components(0)
      Options.ThermalSetComponentProperties = True
      Options.ThermalProperties.Add({"Power", "PWR", "POWER", "0", "Double"})
      Options.ThermalProperties.Add({"Theta", "", "THETA", "0", "Double"})
      Dim strPart As String = IO.Path.GetTempFileName()
      Try
         ' The two library lines supply 2.5 and 0.12, which the PWR and Theta rows show in that
         ' order.
         WithLibrary({"Value" & vbTab & "1" & vbTab & "1" & vbTab & "2.5", "Value" & vbTab & "1" & vbTab & "2" & vbTab & "0.12"},
            Sub()
               Dim ctl As New ctlComponent
               ctl.SetDisplayMode(DefaultStyle)
               Dim lblRow = ctl.SplitContainerVertical.Panel1.Controls.OfType(Of Label).Single(Function(l) l.Text = "Theta")
               Dim txtRows = {"PWR", "Theta"}.Select(Function(tag) ctl.SplitContainerVertical.Panel2.Controls.OfType(Of TextBox).Single(Function(t) Equals(t.Tag, tag))).ToArray()
               ' Each row's box sits one pixel below its label.
               Assert.Equal(lblRow.Top + 1, txtRows(1).Top)
               ctl.ShowComponent(objComp, True)
               Assert.Equal({"2.5", "0.12"}, txtRows.Select(Function(t) t.Text))
               ' Editing a thermal box and then another field writes both thermal values into the
               ' component's properties.
               txtRows(1).Text = "0.2"
               ctl.txtPackageName.Text = "R0805"
               Assert.Equal("0.2", objComp.GetPropertyByName("Theta", Nothing).Value)
               Assert.Equal("2.5", objComp.GetPropertyByName("PWR", Nothing).Value)
               ' A part file the stub reader finds nothing in clears the Power property and the
               ' Theta box.
               objComp.CADPath = strPart
               ctl.ShowComponent(objComp, True)
               Assert.Equal("", objComp.GetPropertyByName("Power", Nothing).Value)
               Assert.Equal("", txtRows(1).Text)
            End Sub)
      Finally
         IO.File.Delete(strPart)
         Options.ThermalProperties.Clear()
         Options.ThermalSetComponentProperties = False
      End Try
   End Sub

   <Fact>
   Public Sub CustomPropertyRows_AddSetEnableSaveDelete()
      Dim objComp As clsComponent = Sample().latest.objECAD.Boards(0).Components(1)
      WithLibrary({"Property" & vbTab & "7" & vbTab & "Supplier"},
         Sub()
            Dim ctl As New ctlComponent
            ctl.SetDisplayMode(DefaultStyle)
            Dim nHeight As Integer = ctl.SplitContainerVertical.Height
            ctl.SetCustomPropertyControlsInRightPanel("Supplier", "Acme")
            Dim txt As Control = ctl.SplitContainerVertical.Panel2.Controls("txtCustomPropSupplier")
            Assert.Equal("Acme", txt.Text)
            Assert.False(txt.Enabled)
            Assert.Equal(nHeight + 27, ctl.SplitContainerVertical.Height)
            ctl.EnableControl(True)
            Assert.True(txt.Enabled)
            ctl.SetValuesInCustomPropControl("Supplier", "Beta")
            Assert.Equal("Beta", txt.Text)
            Dim saved As String = Nothing
            ' The event carries the value, the key 7 from the library line, and the property name.
            AddHandler ctl.SetNewCustomPropertValueInDatabase, Sub(v As String, key As Integer, name As String) saved = v & "/" & key & "/" & name
            ctl.ShowComponent(objComp, True)
            ctl.txtPackageName.Text = "SOIC8W"
            Assert.Equal("Beta/7/Supplier", saved)
            ctl.DeleteCustomPropertyControlFromRightPanel("Supplier")
            Assert.False(ctl.SplitContainerVertical.Panel2.Controls.ContainsKey("txtCustomPropSupplier"))
            ctl.ResetVerticalSplitContainerHeight()
            Assert.Equal(nHeight, ctl.SplitContainerVertical.Height)
         End Sub)
   End Sub

   <Fact>
   Public Sub BrowsePartFile_SetsPathConfigsPreviewAndFolder()
      Dim objComp As clsComponent = Sample().latest.objECAD.Boards(0).Components(1)
      ' Changing LastLibraryFolder may write this settings file. It is deleted afterwards if it
      ' did not exist before.
      Dim strSettings As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(clsOptionsData).Assembly.Location), "cwOptions.txt")
      Dim bHadSettings As Boolean = IO.File.Exists(strSettings)
      Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "i5parts")
      Dim strPart As String = IO.Path.Combine(strDir, "Part.prt")
      IO.Directory.CreateDirectory(strDir)
      IO.File.WriteAllText(strPart, "")
      Dim strOldFolder As String = Options.LastLibraryFolder
      Try
         Dim ctl As New ctlComponent
         ctl.SetDisplayMode(DefaultStyle)
         ctl.ShowComponent(objComp, True)
         ctl.cboBuildStatus.SelectedIndex = 1
         ctl.pbPreview.Image = Nothing
         ' Click runs the open dialog modally, so this timer polls every 100 ms for the modal
         ' form. It types the part path into the dialog's editable combo box and clicks Open.
         Dim tmr As New Timer With {.Interval = 100}
         AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If frm.Modal Then
                                       tmr.Stop()
                                       frm.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = strPart
                                       frm.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                    End If
                                 Next
                              End Sub
         tmr.Start()
         Click(ctl.btnOpenPart)
         tmr.Dispose()
         Assert.Equal(strPart, objComp.CADPath)
         Assert.Equal(strPart, ctl.txtFilename.Tag)
         ' The stub reader finds no configurations, so only "(Default)" is listed. A preview image
         ' is still set even though the reader returns none.
         Assert.Equal({"(Default)"}, ctl.cbConfigs.Items.Cast(Of String))
         Assert.NotNull(ctl.pbPreview.Image)
         Assert.Equal(strDir, Options.LastLibraryFolder)

         ' With this option on, the handler receives only the file name. The document path and ID
         ' it returns are what the component stores.
         Options.IsSwXDotWorks = True
         AddHandler ctl.GetComponentFileNameAndDocID, Sub(strIn As String, ByRef strDoc As String, ByRef strID As String)
                                                         Assert.Equal("Part.prt", strIn)
                                                         strDoc = "Doc.prt"
                                                         strID = "42"
                                                      End Sub
         Click(ctl.btnOpenPart)
         Assert.Equal("Doc.prt", objComp.CADPath)
         Assert.Equal("42", objComp.swDocID)
      Finally
         Options.IsSwXDotWorks = False
         Options.LastLibraryFolder = strOldFolder
         If Not bHadSettings Then IO.File.Delete(strSettings)
         IO.Directory.Delete(strDir, True)
      End Try
   End Sub

   <Fact>
   Public Sub VisibleColumnsAndLibraryButtons()
      Sample()
      Dim ctl As New ctlComponent
      Using frm As Form = Shown(ctl, DefaultStyle)
         Dim cols As New ArrayList
         ctl.GetVisiblePropertiesForColumn(cols)
         ' In the default mode the offsets label is not a column, and six visible properties are
         ' reported.
         Assert.Contains("No. of Instances", cols.Cast(Of String))
         Assert.DoesNotContain(ctl.lblOffsets.Text, cols.Cast(Of String))
         Assert.Equal(6, cols.Count)
         Dim raised As New List(Of String)
         AddHandler ctl.AddNewCustomPropertyButton, Sub() raised.Add("add")
         AddHandler ctl.DeleteCustomPropertyButton, Sub() raised.Add("delete")
         AddHandler ctl.EditPropertiesButton, Sub() raised.Add("edit")
         Click(ctl.btnAddNewCustomProp)
         Click(ctl.btnDeleteCustomProp)
         Click(ctl.btnEditProperty)
         Assert.Equal({"add", "delete", "edit"}, raised)
         ' Hiding the library buttons moves accept to (2, 0) and reject to (25, 0).
         ctl.HideCWLibrarySpecificControls()
         Assert.False(ctl.btnAddNewCustomProp.Visible OrElse ctl.btnDeleteCustomProp.Visible OrElse ctl.btnEditProperty.Visible)
         Assert.Equal(New Point(2, 0), ctl.picAccept.Location)
         Assert.Equal(New Point(25, 0), ctl.picReject.Location)
      End Using
   End Sub

   ''' <summary>
   ''' In thou, offsets and height go through the unit factor both ways, so showing and editing
   ''' another field neither moves the part nor counts as a change.
   ''' </summary>
   <Fact>
   Public Sub LibraryMode_ThouOffsetsKeepTheirUnits()
      Dim objComp As clsComponent = Sample(thou:=True).latest.objECAD.Boards(0).Components(0)
      ' 0.254 mm shows in thou as 0.254 / 0.0254 = 10, and loading it must not mark the panel
      ' dirty.
      objComp.Shape.Xpos = 0.254
      Options.ShowLibraryOffsets = True
      Dim ctl As New ctlComponent
      ctl.SetDisplayMode(Style.Library)
      ctl.ShowComponent(objComp, True)
      Assert.Equal("10", ctl.txtXOffset.Text)
      Assert.False(ctl.IsDirtyFlag())
      ' Editing another field writes the offsets back through the factor, so Xpos stays at 0.254
      ' mm.
      ctl.txtPackageName.Text = "R0805"
      Assert.Equal(0.254, objComp.Shape.Xpos, 9)
      Assert.False(ctl.IsDirty())
      ' A Y of 20 in thou is stored as 20 × 0.0254 = 0.508 mm. Orientation index 2 stores the
      ' value 3.
      ctl.txtYOffset.Text = "20"
      ctl.txtRotation.Text = "90"
      ctl.cbOrientation.SelectedIndex = 2
      Click(ctl.picAccept)
      Assert.Equal(0.508, objComp.Shape.Ypos, 9)
      Assert.Equal(90.0, objComp.Shape.Rotation)
      Assert.Equal(CByte(3), objComp.Orientation)
      Options.ShowLibraryOffsets = False
   End Sub
End Class
