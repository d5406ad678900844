' Shows and edits one keepout or outline of the first board in a revision, as a Windows Forms user
' control. LoadUDT takes the object from the board collection named by the type and index, keeps a
' snapshot copy, sets which fields are enabled and visible for the display mode, and fills the
' fields through ShowInfo. After that, each user change runs VerifyData, which writes the field
' values straight into that live object, stores it back in its slot and raises Recalculated. The
' Verify flag stops the event handlers from writing while fields are being filled, and isDirty
' records whether anything changed since loading. Rejecting or saving with changes asks the user,
' and can put a copy of the snapshot back in place.
Imports cwUDTDEF
Imports System.Drawing

Public Class ctlOutline
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Revision whose first board holds the edited object. VerifyData and the restore paths index
    ''' into its collections, so it must stay the one passed to LoadUDT.
    ''' </summary>
    Private objRevision As clsRevision
    ''' <summary>
    ''' The object as held in the board collection, not a copy. VerifyData changes its properties in
    ''' place, so edits reach the board as soon as a field changes.
    ''' </summary>
    Private objOutline As clsKeepout
    ''' <summary>
    ''' Snapshot taken by LoadUDT before any edit. Restores store a new CopyNoSerialize result of it
    ''' rather than the snapshot itself, so the snapshot is never placed into the board collection.
    ''' </summary>
    Private objLocalOutline As clsKeepout
    ''' <summary>
    ''' Set by the change handlers only once Verify is True, and cleared on accept, reject and save.
    ''' While it is False, Reject and SaveUDT neither ask nor restore.
    ''' </summary>
    Private isDirty As Boolean = False
    ''' <summary>
    ''' Caption of the message boxes shown by the reject picture and by SaveUDT.
    ''' </summary>
    Private AppName As String = "CircuitWorks"
    ''' <summary>
    ''' Source of the normal and hover images for the accept and reject pictures.
    ''' </summary>
    Private rm As New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' Divisor from stored values to displayed ones, and multiplier back. With DisplayUnits 1 it is
    ''' 0.0254, so a stored 1.27 shows as 50 and a typed 50 is written back as 1.27; any other
    ''' setting uses 1.
    ''' </summary>
    Private ConvFactor As Double
    Private strUnits As String
    ''' <summary>
    ''' Index and collection type chosen in LoadUDT. VerifyData and the restore paths use them, not
    ''' objOutline.Type, to find the slot to write to.
    ''' </summary>
    Private OutlineNo As Integer
    Private OutlineType As cwUDTDEF.clsBaseComponent.ComponentType
    ''' <summary>
    ''' False while LoadUDT fills the fields, so the change events raised by setting Text and
    ''' SelectedIndex neither run VerifyData nor set isDirty. It stays False if LoadUDT fails.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Display mode from LoadUDT, compared against cwPropsForm.ViewMode values. ShowInfo enables
    ''' the height field only in ViewMode.Edit.
    ''' </summary>
    Private lDisplayMode As Byte
    Private Const UnitsThou As Double = 0.0254
    Private Const UnitsMM As Double = 1

    ''' <summary>
    ''' Raised after each write to the board object and after a restore, so the host can recompute.
    ''' </summary>
    Public Event Recalculated()
    ''' <summary>
    ''' Raised by the accept and reject pictures; SaveUDT does not raise it.
    ''' </summary>
    Public Event CloseControl()

    ''' <summary>
    ''' Builds the designer controls and fills their text once; LoadUDT fills them again through
    ''' ShowInfo.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TranslateForm()
    End Sub

    ''' <summary>
    ''' Sets the global current language from the options, then the label, tooltip and combo texts,
    ''' and the units pair strUnits and ConvFactor. The order of the combo entries is fixed by the
    ''' index mappings in ShowInfo and VerifyData.
    ''' </summary>
    Private Sub TranslateForm()

        ' Purpose: Translate fields with the selected language
        cwLanguage.clsLanguage.CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage

        lblIdentifier.Text = cwLanguage.clsLanguage.langStr(435)
        lblOwner.Text = cwLanguage.clsLanguage.langStr(436)
        lblSide.Text = cwLanguage.clsLanguage.langStr(438)
        ' DisplayUnits 1 selects the inch strings with factor 0.0254; every other value falls to
        ' the metric branch with factor 1.
        Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
            Case 1 ' Inches
                strUnits = cwLanguage.clsLanguage.langStr(1015)
                ConvFactor = UnitsThou
            Case Else
                strUnits = cwLanguage.clsLanguage.langStr(1014)
                ConvFactor = UnitsMM
        End Select
        lblHeight.Text = cwLanguage.clsLanguage.langStr(406) & " (" & strUnits & ")"
        lblFilter.Text = cwLanguage.clsLanguage.langStr(420)
        lblZmin.Text = cwLanguage.clsLanguage.langStr(1522) & " (" & strUnits & ")"
        lblZmax.Text = cwLanguage.clsLanguage.langStr(1523) & " (" & strUnits & ")"
        lblZminDef.Text = cwLanguage.clsLanguage.langStr(1520)
        lblZmaxDef.Text = cwLanguage.clsLanguage.langStr(1521)
        ' Index 0 means shown and index 1 filtered out, matching IsFilteredOut in ShowInfo and
        ' FilterIn/FilterOut in VerifyData.
        Dim strFilter(1) As String
        strFilter(0) = cwLanguage.clsLanguage.langStr(423)
        strFilter(1) = cwLanguage.clsLanguage.langStr(422)
        ' Clearing first keeps repeated calls from ShowInfo from appending the entries a second
        ' time.
        cboFilter.Items.Clear()
        cboFilter.Items.AddRange(strFilter)
        ' Index 0 is the unowned case, 1 ECAD-owned and 2 MCAD-owned, the same mapping that
        ' ShowInfo reads and VerifyData writes.
        Dim strOwner(2) As String
        strOwner(0) = cwLanguage.clsLanguage.langStr(439)
        strOwner(1) = cwLanguage.clsLanguage.langStr(1030)
        strOwner(2) = cwLanguage.clsLanguage.langStr(1031)
        cboOwner.Items.Clear()
        cboOwner.Items.AddRange(strOwner)

        ' Translate ToolTips
        ToolTip1.SetToolTip(lblIdentifier, cwLanguage.clsLanguage.langStr(435))
        ToolTip1.SetToolTip(lblOwner, cwLanguage.clsLanguage.langStr(436))
        ToolTip1.SetToolTip(lblSide, cwLanguage.clsLanguage.langStr(438))
        ToolTip1.SetToolTip(lblHeight, cwLanguage.clsLanguage.langStr(406) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblFilter, cwLanguage.clsLanguage.langStr(420))
        ToolTip1.SetToolTip(lblZmin, cwLanguage.clsLanguage.langStr(1522) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblZmax, cwLanguage.clsLanguage.langStr(1523) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblZminDef, cwLanguage.clsLanguage.langStr(1520) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblZmaxDef, cwLanguage.clsLanguage.langStr(1521) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(picAccept, cwLanguage.clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, cwLanguage.clsLanguage.langStr(938))
    End Sub

    ''' <summary>
    ''' Returns True once the object is found, its snapshot taken and the fields filled. Any error,
    ''' such as an index outside the chosen collection or a height outside numHeight's range, jumps
    ''' to the handler and returns False with Verify still False.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionIn As clsRevision, ByVal OutlineTypeIn As clsBaseComponent.ComponentType, ByVal OutlineNoIn As Integer, ByVal DisplayMode As Byte) As Boolean

        ' Purpose: Load the UDT Info
        ' DisplayMode: 0 = normal, 1 = EDMD with Reject only, 2 = EDMD with no Accept/Reject
        On Error GoTo ErrorHandler
        ' Cleared first so that events raised while the fields are refilled do not write into the
        ' new or the previous object.
        Verify = False
        objRevision = objRevisionIn
        OutlineType = OutlineTypeIn
        OutlineNo = OutlineNoIn
        ' The type picks a collection of Boards(0). OtherOutline and any type not listed fall to
        ' OtherOutlines.
        Select Case OutlineTypeIn
            Case clsBaseComponent.ComponentType.cmpRouteKeepIn
                objOutline = objRevision.objECAD.Boards(0).RouteKeepIns(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpCompKeepIn
                objOutline = objRevision.objECAD.Boards(0).CompKeepIns(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpRouteKeepOut
                objOutline = objRevision.objECAD.Boards(0).RouteKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpCompKeepOut
                objOutline = objRevision.objECAD.Boards(0).CompKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpViaKeepOuts
                objOutline = objRevision.objECAD.Boards(0).ViaKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpTraceKeepOuts
                objOutline = objRevision.objECAD.Boards(0).TraceKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpTestPntKeepOuts
                objOutline = objRevision.objECAD.Boards(0).TestPKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpSilkKeepOuts
                objOutline = objRevision.objECAD.Boards(0).SilkKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpHoleKeepOuts
                objOutline = objRevision.objECAD.Boards(0).HoleKeepOuts(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpCompGroup
                objOutline = objRevision.objECAD.Boards(0).CompGroups(OutlineNo)
            Case clsBaseComponent.ComponentType.cmpSoldermaskKeepOut
                objOutline = objRevision.objECAD.Boards(0).SoldermaskKeepOuts(OutlineNo)
            Case Else
                objOutline = objRevision.objECAD.Boards(0).OtherOutlines(OutlineNo)
        End Select

        ' Snapshot for the restore paths. It is taken before any field is filled, because
        ' VerifyData edits objOutline itself.
        objLocalOutline = objOutline.CopyNoSerialize

        ' Set the preview mode from the passed parameter.
        lDisplayMode = DisplayMode
        ' ViewMode.View keeps only the reject picture and shows the EDMD panels.
        ' ViewMode.EditInSitu hides both pictures and the panels. Other modes enable every field.
        ' ShowInfo later sets numHeight.Enabled again by type and mode, overriding what is set
        ' here.
        Select Case lDisplayMode
            Case cwPropsForm.ViewMode.View ' EDMD Mode
                txtIdentifier.Enabled = False
                cboOwner.Enabled = False
                cboFilter.Enabled = False
                numHeight.Enabled = False
                cboSide.Enabled = False
                picAccept.Visible = False
                picReject.Visible = True
                pnlEDMDLabel.Visible = True
                pnlEDMDValues.Visible = True
            Case cwPropsForm.ViewMode.EditInSitu ' EDMD Reassign Mode
                txtIdentifier.Enabled = False
                cboOwner.Enabled = False
                cboFilter.Enabled = False
                numHeight.Enabled = False
                cboSide.Enabled = False
                picAccept.Visible = False
                picReject.Visible = False
                pnlEDMDLabel.Visible = False
                pnlEDMDValues.Visible = False
            Case Else ' Normal Mode
                txtIdentifier.Enabled = True
                cboOwner.Enabled = True
                cboFilter.Enabled = True
                numHeight.Enabled = True
                cboSide.Enabled = True
                picAccept.Visible = True
                picReject.Visible = True
                pnlEDMDLabel.Visible = False
                pnlEDMDValues.Visible = False
        End Select

        ' Fill the fields with Verify still False, then arm the handlers.
        ShowInfo()
        Verify = True
        Return True
' Reached only through an error; the normal path returns before it.
ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Fills every field from objOutline. It runs with Verify False during LoadUDT, so the
    ''' SelectedIndex settings below raise change events that then do nothing.
    ''' </summary>
    Private Sub ShowInfo()

        ' Purpose: Load the clsKeepout into the control
        cboSide.Items.Clear()
        ' Side entries are rebuilt below for each object type after the clear. The side controls
        ' are shown here and hidden again for types that have no side choice.
        cboSide.Visible = True
        lblSide.Visible = True

        ' Units, labels, tooltips and combo entries again, because the units option may have
        ' changed since construction; the entries are selected below.
        TranslateForm()

        ' Load the keepout name
        txtIdentifier.Text = objOutline.Name

        ' Set the component owner
        Select Case objOutline.Owner
            Case clsKeepout.KeepoutOwner.ECADOWNED
                cboOwner.SelectedIndex = 1
            Case clsKeepout.KeepoutOwner.MCADOWNED
                cboOwner.SelectedIndex = 2
            Case Else
                cboOwner.SelectedIndex = 0
        End Select

        ' Set the Side
        Select Case objOutline.Type
            ' Other outlines offer two entries chosen by Instances(0).OnTop: index 0 when on top,
            ' otherwise index 1.
            Case clsBaseComponent.ComponentType.cmpOtherOutline
                lblSide.Text = cwLanguage.clsLanguage.langStr(438)
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(409)) ' Both
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(412)) ' Non- Metalized
                If objOutline.Instances(0).OnTop = True Then
                    cboSide.SelectedIndex = 0
                Else
                    cboSide.SelectedIndex = 1
                End If
            ' These types get five entries in the order of the RoutingLayers values. The route
            ' types use a different label string from the others.
            Case clsBaseComponent.ComponentType.cmpCompKeepIn, clsBaseComponent.ComponentType.cmpCompKeepOut, clsBaseComponent.ComponentType.cmpRouteKeepIn, clsBaseComponent.ComponentType.cmpRouteKeepOut, clsBaseComponent.ComponentType.cmpTraceKeepOuts, clsBaseComponent.ComponentType.cmpSilkKeepOuts, clsBaseComponent.ComponentType.cmpHoleKeepOuts, clsBaseComponent.ComponentType.cmpCompGroup, clsBaseComponent.ComponentType.cmpSoldermaskKeepOut
                If objOutline.Type = clsBaseComponent.ComponentType.cmpRouteKeepIn Or objOutline.Type = clsBaseComponent.ComponentType.cmpRouteKeepOut Then
                    lblSide.Text = cwLanguage.clsLanguage.langStr(437)
                Else
                    lblSide.Text = cwLanguage.clsLanguage.langStr(438)
                End If
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(409)) ' Both
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(412)) ' non-metalized
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(440)) ' out of bds
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(441)) ' Front Surface
                cboSide.Items.Add(cwLanguage.clsLanguage.langStr(442)) ' Back Surface
                ' Any RoutingLayers value not listed, including BackSurface, selects the last
                ' entry.
                Select Case objOutline.RoutingLayerType
                    Case clsKeepout.RoutingLayers.Both
                        cboSide.SelectedIndex = 0
                    Case clsKeepout.RoutingLayers.NonMetalized
                        cboSide.SelectedIndex = 1
                    Case clsKeepout.RoutingLayers.OutOfBoards
                        cboSide.SelectedIndex = 2
                    Case clsKeepout.RoutingLayers.FrontSurface
                        cboSide.SelectedIndex = 3
                    Case Else
                        cboSide.SelectedIndex = 4
                End Select
                ' The component types keep their side in Instances(0).OnTop, where VerifyData
                ' writes it.
                If objOutline.Type = clsBaseComponent.ComponentType.cmpCompKeepIn Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompKeepOut Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompGroup Then
                    If objOutline.Instances(0).OnTop Then cboSide.SelectedIndex = 0 Else cboSide.SelectedIndex = 1
                End If
            ' Via and test-point keepouts, and any type not listed, have no side choice.
            ' VerifyData also leaves their side untouched.
            Case Else
                cboSide.Visible = False
                lblSide.Visible = False
        End Select

        ' Set Height
        numHeight.Value = CDec(objOutline.Shape.Height / ConvFactor)
        ' Height is editable only for other outlines and component keepins and keepouts, and only
        ' in ViewMode.Edit. The shown value comes from Shape.Height, while VerifyData writes a
        ' typed value into zMaxOffset of the first extrusion, and only while this field is
        ' enabled.
        If objOutline.Type = clsBaseComponent.ComponentType.cmpOtherOutline Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompKeepOut Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompKeepIn Then
            If lDisplayMode = cwPropsForm.ViewMode.Edit Then numHeight.Enabled = True Else numHeight.Enabled = False
        Else
            numHeight.Enabled = False
        End If

        ' Set filter status
        If objOutline.IsFilteredOut = True Then
            cboFilter.SelectedIndex = 1
        Else
            cboFilter.SelectedIndex = 0
        End If

        ' Update the EDMD fields if they are available.
        If objOutline.Instances IsNot Nothing Then
            ' EDMD values come from the first instance; the check covers only the Instances
            ' reference.
            txtChangeNote.Text = objOutline.Instances(0).EDMDChangeNote
            txtResponseNote.Text = objOutline.Instances(0).EDMDResponseNote
            txtStatus.Text = objOutline.Instances(0).Status.ToString
        End If

        ShowDefinitionInfo()

    End Sub

    ''' <summary>
    ''' Shows zMin and zMax of the first extrusion in display units, and describes how each is
    ''' defined: from a layer, above a layer or absolute. The layer name comes from objECAD.Layers,
    ''' indexed by zMaxLayer or zMinLayer. The offsets and the absolute value go to langStr as
    ''' stored, without ConvFactor. A definition outside the three cases leaves its text box
    ''' unchanged.
    ''' </summary>
    Private Sub ShowDefinitionInfo()

        ' Fill in the z min/max and the zmin/zmax definition.
        If objOutline IsNot Nothing Then
            ' Setting these boxes raises their TextChanged handlers, which set isDirty once Verify
            ' is True. So any refresh after loading that changes the text marks the control dirty.
            txtZmin.Text = (objOutline.Shape.Extrusions(0).zMin / ConvFactor).ToString
            txtZmax.Text = (objOutline.Shape.Extrusions(0).zMax / ConvFactor).ToString
            Select Case objOutline.Shape.Extrusions(0).zMaxDef
                Case clsExtrusion.enmZdefinition.FROMLAYER
                    ' An offset of exactly 0 picks the string with only the layer name. Any other
                    ' offset, positive or negative, picks the string that includes it: an offset
                    ' of -1.27 with zMaxLayer 3 passes "-1.27" and the name of Layers(3).
                    If objOutline.Shape.Extrusions(0).zMaxOffset = 0 Then
                        txtZmaxDef.Text = cwLanguage.clsLanguage.langStr(1515, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMaxLayer).name)
                    Else
                        txtZmaxDef.Text = cwLanguage.clsLanguage.langStr(1516, objOutline.Shape.Extrusions(0).zMaxOffset.ToString, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMaxLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.ABOVELAYER
                    If objOutline.Shape.Extrusions(0).zMaxOffset = 0 Then
                        txtZmaxDef.Text = cwLanguage.clsLanguage.langStr(1517, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMaxLayer).name)
                    Else
                        txtZmaxDef.Text = cwLanguage.clsLanguage.langStr(1518, objOutline.Shape.Extrusions(0).zMaxOffset.ToString, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMaxLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.ABSOLUTE
                    txtZmaxDef.Text = cwLanguage.clsLanguage.langStr(1519, objOutline.Shape.Extrusions(0).zMax)
            End Select

            Select Case objOutline.Shape.Extrusions(0).zMinDef
                Case clsExtrusion.enmZdefinition.FROMLAYER
                    If objOutline.Shape.Extrusions(0).zMinOffset = 0 Then
                        txtZminDef.Text = cwLanguage.clsLanguage.langStr(1515, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMinLayer).name)
                    Else
                        txtZminDef.Text = cwLanguage.clsLanguage.langStr(1516, objOutline.Shape.Extrusions(0).zMinOffset.ToString, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMinLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.ABOVELAYER
                    If objOutline.Shape.Extrusions(0).zMinOffset = 0 Then
                        txtZminDef.Text = cwLanguage.clsLanguage.langStr(1517, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMinLayer).name)
                    Else
                        txtZminDef.Text = cwLanguage.clsLanguage.langStr(1518, objOutline.Shape.Extrusions(0).zMinOffset.ToString, objRevision.objECAD.Layers(objOutline.Shape.Extrusions(0).zMinLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.ABSOLUTE
                    txtZminDef.Text = cwLanguage.clsLanguage.langStr(1519, objOutline.Shape.Extrusions(0).zMin)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each change handler follows the same order: write through VerifyData, then mark the control
    ''' dirty, both only after LoadUDT has finished.
    ''' </summary>
    Private Sub txtIdentifier_TextChanged(sender As Object, e As EventArgs) Handles txtIdentifier.TextChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub cboOwner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboOwner.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub cboSide_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSide.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' After the height is written into zMaxOffset, the z texts are refreshed so the definition
    ''' shows the new offset. This refresh also runs while loading, when Verify is False.
    ''' </summary>
    Private Sub numHeight_ValueChanged(sender As Object, e As EventArgs) Handles numHeight.ValueChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        ShowDefinitionInfo()
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Copies every field into objOutline, stores the object back in its slot, then raises
    ''' Recalculated. It runs on each single change, so all fields are written each time, not just
    ''' the one that changed.
    ''' </summary>
    Private Sub VerifyData()

        ' Purpose: Verify the OK to change the selected item (relative to back pointers).

        Select Case cboOwner.SelectedIndex
            ' Owner index back to KeepoutOwner, the inverse of ShowInfo. No selection (-1) falls
            ' to UNOWNED.
            Case 1
                objOutline.Owner = clsKeepout.KeepoutOwner.ECADOWNED
            Case 2
                objOutline.Owner = clsKeepout.KeepoutOwner.MCADOWNED
            Case Else
                objOutline.Owner = clsKeepout.KeepoutOwner.UNOWNED
        End Select

        ' Height goes into zMaxOffset in stored units before the side block below, which then sets
        ' its sign. In inch mode, a typed 50 becomes 1.27, and with side index 1 it ends as -1.27.
        If objOutline.Type = clsBaseComponent.ComponentType.cmpOtherOutline Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompKeepOut Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompKeepIn Then
            If numHeight.Enabled Then
                objOutline.Shape.Extrusions(0).zMaxOffset = Convert.ToDouble(numHeight.Value) * ConvFactor
            End If
        End If

        Select Case objOutline.Type
            Case clsBaseComponent.ComponentType.cmpRouteKeepIn, clsBaseComponent.ComponentType.cmpRouteKeepOut
                ' Entries 0 and 1 also set the first instance's OnTop. Entries 2 to 4 change only
                ' RoutingLayerType and leave OnTop as it was.
                Select Case cboSide.SelectedIndex
                    Case 0
                        objOutline.RoutingLayerType = clsKeepout.RoutingLayers.Both
                        objOutline.Instances(0).OnTop = True
                    Case 1
                        objOutline.RoutingLayerType = clsKeepout.RoutingLayers.NonMetalized
                        objOutline.Instances(0).OnTop = False
                    Case 2
                        objOutline.RoutingLayerType = clsKeepout.RoutingLayers.OutOfBoards
                    Case 3
                        objOutline.RoutingLayerType = clsKeepout.RoutingLayers.FrontSurface
                    Case Else
                        objOutline.RoutingLayerType = clsKeepout.RoutingLayers.BackSurface
                End Select
            ' Index 0 means top: from-layer definitions become above-layer and negative offsets
            ' turn positive. Any other index, including 2 to 4 where five entries are shown, means
            ' bottom and does the reverse, turning positive offsets negative. Zero offsets and
            ' absolute definitions stay as they are; a zMinOffset of 0.5 becomes -0.5 when
            ' switching to bottom, then 0.5 again back on top.
            Case clsBaseComponent.ComponentType.cmpCompKeepIn, clsBaseComponent.ComponentType.cmpCompKeepOut, clsBaseComponent.ComponentType.cmpOtherOutline, clsBaseComponent.ComponentType.cmpCompGroup
                If cboSide.SelectedIndex = 0 Then
                    objOutline.OnTop = True
                    objOutline.Instances(0).OnTop = True
                    If objOutline.Shape.Extrusions(0).zMinDef = clsExtrusion.enmZdefinition.FROMLAYER Then
                        objOutline.Shape.Extrusions(0).zMinDef = clsExtrusion.enmZdefinition.ABOVELAYER
                    End If
                    If objOutline.Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.FROMLAYER Then
                        objOutline.Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.ABOVELAYER
                    End If
                    If objOutline.Shape.Extrusions(0).zMinOffset < 0 Then objOutline.Shape.Extrusions(0).zMinOffset = -objOutline.Shape.Extrusions(0).zMinOffset
                    If objOutline.Shape.Extrusions(0).zMaxOffset < 0 Then objOutline.Shape.Extrusions(0).zMaxOffset = -objOutline.Shape.Extrusions(0).zMaxOffset
                Else
                    objOutline.OnTop = False
                    objOutline.Instances(0).OnTop = False
                    If objOutline.Shape.Extrusions(0).zMinDef = clsExtrusion.enmZdefinition.ABOVELAYER Then
                        objOutline.Shape.Extrusions(0).zMinDef = clsExtrusion.enmZdefinition.FROMLAYER
                    End If
                    If objOutline.Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.ABOVELAYER Then
                        objOutline.Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.FROMLAYER
                    End If
                    If objOutline.Shape.Extrusions(0).zMinOffset > 0 Then objOutline.Shape.Extrusions(0).zMinOffset = -objOutline.Shape.Extrusions(0).zMinOffset
                    If objOutline.Shape.Extrusions(0).zMaxOffset > 0 Then objOutline.Shape.Extrusions(0).zMaxOffset = -objOutline.Shape.Extrusions(0).zMaxOffset
                End If
                ' Refresh so the z texts show the new definitions and signs.
                ShowDefinitionInfo()
            ' The other types with a side choice keep it in RoutingLayerType alone, whose values
            ' follow the entries' order.
            Case clsBaseComponent.ComponentType.cmpTraceKeepOuts, clsBaseComponent.ComponentType.cmpSilkKeepOuts, clsBaseComponent.ComponentType.cmpHoleKeepOuts, clsBaseComponent.ComponentType.cmpSoldermaskKeepOut
                ' Reordering the five entries in ShowInfo would change which RoutingLayers value
                ' is stored here.
                objOutline.RoutingLayerType = cboSide.SelectedIndex
        End Select

        ' Only other outlines and component groups take the typed name; for the other types, an
        ' edited identifier changes nothing in the object.
        If objOutline.Type = clsBaseComponent.ComponentType.cmpOtherOutline Or objOutline.Type = clsBaseComponent.ComponentType.cmpCompGroup Then
            objOutline.Name = txtIdentifier.Text
        End If

        ' Index 1 filters the object out; anything else, including no selection, filters it in.
        Select Case cboFilter.SelectedIndex
            Case 1
                objOutline.FilterOut()
            Case Else
                objOutline.FilterIn()
        End Select

        ' The object is stored back in the slot it was read from, chosen by OutlineType and
        ' OutlineNo from LoadUDT.
        Select Case OutlineType
            Case clsBaseComponent.ComponentType.cmpRouteKeepIn
                objRevision.objECAD.Boards(0).RouteKeepIns(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpCompKeepIn
                objRevision.objECAD.Boards(0).CompKeepIns(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpRouteKeepOut
                objRevision.objECAD.Boards(0).RouteKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpCompKeepOut
                objRevision.objECAD.Boards(0).CompKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpViaKeepOuts
                objRevision.objECAD.Boards(0).ViaKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpTraceKeepOuts
                objRevision.objECAD.Boards(0).TraceKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpTestPntKeepOuts
                objRevision.objECAD.Boards(0).TestPKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpSilkKeepOuts
                objRevision.objECAD.Boards(0).SilkKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpHoleKeepOuts
                objRevision.objECAD.Boards(0).HoleKeepOuts(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpCompGroup
                objRevision.objECAD.Boards(0).CompGroups(OutlineNo) = objOutline
            Case clsBaseComponent.ComponentType.cmpOtherOutline
                objRevision.objECAD.Boards(0).OtherOutlines(OutlineNo) = objOutline
        End Select
        RaiseEvent Recalculated()
    End Sub

    ''' <summary>
    ''' Changes were already written as each field changed, so accepting only clears isDirty and
    ''' asks the host to close.
    ''' </summary>
    Private Sub picAccept_Click(sender As Object, e As EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' With changes pending, the answer No puts a fresh copy of the snapshot back in the slot and
    ''' raises Recalculated, while Yes keeps the edits. The control closes in every case.
    ''' </summary>
    Private Sub picReject_Click(sender As Object, e As EventArgs) Handles picReject.Click
        If isDirty = True Then
            If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                ' Puts everything back how it was.
                Select Case OutlineType
                    Case clsBaseComponent.ComponentType.cmpRouteKeepIn
                        objRevision.objECAD.Boards(0).RouteKeepIns(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpCompKeepIn
                        objRevision.objECAD.Boards(0).CompKeepIns(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpRouteKeepOut
                        objRevision.objECAD.Boards(0).RouteKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpCompKeepOut
                        objRevision.objECAD.Boards(0).CompKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpViaKeepOuts
                        objRevision.objECAD.Boards(0).ViaKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpTraceKeepOuts
                        objRevision.objECAD.Boards(0).TraceKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpTestPntKeepOuts
                        objRevision.objECAD.Boards(0).TestPKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpSilkKeepOuts
                        objRevision.objECAD.Boards(0).SilkKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpHoleKeepOuts
                        objRevision.objECAD.Boards(0).HoleKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpCompGroup
                        objRevision.objECAD.Boards(0).CompGroups(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpSoldermaskKeepOut
                        objRevision.objECAD.Boards(0).SoldermaskKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                    Case clsBaseComponent.ComponentType.cmpOtherOutline
                        objRevision.objECAD.Boards(0).OtherOutlines(OutlineNo) = objLocalOutline.CopyNoSerialize
                End Select
                RaiseEvent Recalculated()
            End If
        End If
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' The hover handlers swap each picture between its normal and _over resource image.
    ''' </summary>
    Private Sub picAccept_MouseEnter(sender As Object, e As EventArgs) Handles picAccept.MouseEnter
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20_over"), Bitmap)
    End Sub

    Private Sub picAccept_MouseLeave(sender As Object, e As EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20"), Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(sender As Object, e As EventArgs) Handles picReject.MouseEnter
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(sender As Object, e As EventArgs) Handles picReject.MouseLeave
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), Bitmap)
    End Sub

    ''' <summary>
    ''' The z text boxes only mark the control dirty; VerifyData does not read their contents back
    ''' into the object.
    ''' </summary>
    Private Sub txtZminDef_TextChanged(sender As Object, e As EventArgs) Handles txtZminDef.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtZmaxDef_TextChanged(sender As Object, e As EventArgs) Handles txtZmaxDef.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtZmin_TextChanged(sender As Object, e As EventArgs) Handles txtZmin.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtZmax_TextChanged(sender As Object, e As EventArgs) Handles txtZmax.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True without prompting when nothing changed. Otherwise it asks the same question as
    ''' the reject picture, restores a fresh copy of the snapshot on No, clears isDirty and returns
    ''' True. Unlike reject, it does not raise CloseControl. An error during the restore returns
    ''' False and leaves isDirty set.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionIn As clsRevision, ByVal OutlineTypeIn As clsBaseComponent.ComponentType, ByVal OutlineNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        On Error GoTo ErrorHandler
        If Not isDirty Then
            Return True
        Else
            If isDirty = True Then
                If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                    ' Puts everything back how it was.
                    Select Case OutlineType
                        Case clsBaseComponent.ComponentType.cmpRouteKeepIn
                            objRevision.objECAD.Boards(0).RouteKeepIns(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpCompKeepIn
                            objRevision.objECAD.Boards(0).CompKeepIns(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpRouteKeepOut
                            objRevision.objECAD.Boards(0).RouteKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpCompKeepOut
                            objRevision.objECAD.Boards(0).CompKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpViaKeepOuts
                            objRevision.objECAD.Boards(0).ViaKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpTraceKeepOuts
                            objRevision.objECAD.Boards(0).TraceKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpTestPntKeepOuts
                            objRevision.objECAD.Boards(0).TestPKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpSilkKeepOuts
                            objRevision.objECAD.Boards(0).SilkKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpHoleKeepOuts
                            objRevision.objECAD.Boards(0).HoleKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpCompGroup
                            objRevision.objECAD.Boards(0).CompGroups(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpSoldermaskKeepOut
                            objRevision.objECAD.Boards(0).SoldermaskKeepOuts(OutlineNo) = objLocalOutline.CopyNoSerialize
                        Case clsBaseComponent.ComponentType.cmpOtherOutline
                            objRevision.objECAD.Boards(0).OtherOutlines(OutlineNo) = objLocalOutline.CopyNoSerialize
                    End Select
                    RaiseEvent Recalculated()
                End If
            End If
            isDirty = False
            Return True
        End If

ErrorHandler:
        Return False
    End Function

End Class
