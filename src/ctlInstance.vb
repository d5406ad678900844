' Provides a properties panel for one component instance on the first board of a revision's ECAD
' model, where the user views and edits its part number, reference designator, filter, placement,
' owner, side, layer, position, rotation, height and configuration. LoadObjECAD stores the
' revision and indexes, takes a snapshot of the model, sets which controls are shown and editable
' for the display mode, and calls ShowInfo to fill the controls from the live model. The Verify
' flag gates every change handler. While code fills the controls it is False; while it is True,
' each user edit goes straight back to the live model through UpdateObjECAD and marks the panel
' dirty. Reject and SaveObjECAD ask the user and, on a No answer, put the snapshot back in place,
' then raise events so the host can refresh or close the panel.
Imports cwUDTDEF
Public Class ctlInstance
    ''' <summary>
    ''' Revision whose objECAD is read by ShowInfo and written by UpdateObjECAD; the change handlers
    ''' skip write-back while it is Nothing, that is, before the first LoadObjECAD.
    ''' </summary>
    Private objRevision As clsRevision
    ''' <summary>
    ''' Snapshot taken in LoadObjECAD. It supplies the starting position and rotation, the RefDes
    ''' compared against on restore, and the model put back when the user declines to keep changes.
    ''' </summary>
    Private objECADCopy As clsUDTDEF
    ''' <summary>
    ''' Looks up the accept and reject button images by name from this assembly's resources; an
    ''' unknown name makes GetObject return Nothing.
    ''' </summary>
    Private rm As New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly)
    ''' <summary>
    ''' Divisor from stored value to displayed value, and multiplier back again: 1 in millimetre
    ''' mode, 0.0254 in thou mode, so a stored 2.54 shows as 100 and a typed 100 is stored as 2.54.
    ''' </summary>
    Private ConvFactor As Double
    Private strUnits As String
    ''' <summary>
    ''' CptNo and InstNo index Boards(0).Components and that component's Instances; nothing here
    ''' range-checks them, so a bad pair throws, and only LoadObjECAD catches it.
    ''' </summary>
    Private CptNo As Integer
    Private InstNo As Integer
    ''' <summary>
    ''' Gate for all change handlers: they write back and set dirty only while this is True. Each
    ''' routine that sets controls from code clears it first and sets it again at the end, so its
    ''' own control changes do not loop back into the model.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Set by any gated user edit; decides whether CloseForm and SaveObjECAD ask before restoring
    ''' the snapshot, and both of them reset it.
    ''' </summary>
    Private dirty As Boolean = False
    Private AppName As String = "CircuitWorks"
    ''' <summary>
    ''' Baseline for moving associated holes. These start from the snapshot and move to the new
    ''' position after each hole move, so each later move applies only the new increment.
    ''' </summary>
    Private originalX As Double
    Private originalY As Double
    Private originalRot As Double
    ''' <summary>
    ''' Gates configuration handling in UpdateConfigs and UpdateInstanceHeight; without it the
    ''' configuration list holds only the NA entry.
    ''' </summary>
    Private IsConfigAvailable As Boolean = False
    ''' <summary>
    ''' One thousandth of an inch is 0.0254 mm, so with millimetre values stored, dividing by this
    ''' gives thou.
    ''' </summary>
    Private Const UnitsThou As Double = 0.0254
    Private Const UnitsMM As Double = 1

    ''' <summary>
    ''' Raised at the end of every UpdateObjECAD call and after a snapshot restore; the argument
    ''' tells listeners whether the reference designator may have changed.
    ''' </summary>
    Public Event Recalculated(ByVal RefDesChanged As Boolean)
    ''' <summary>
    ''' Raised on every RefDes text change, including those made by ShowInfo while Verify is False.
    ''' </summary>
    Public Event FieldChanged()
    ''' <summary>
    ''' Raised by CloseForm for both accept and reject, after any restore is done.
    ''' </summary>
    Public Event CloseControl()
    ''' <summary>
    ''' Raised only when CloseForm restores the snapshot, before Recalculated.
    ''' </summary>
    Public Event ClearSelectedInstances()

    Public Sub SetConfigNamesAndValues()
        ' Must be called before LoadObjECAD for configurations to be listed, because ShowInfo
        ' builds the list through UpdateConfigs. The accept and reject buttons clear the flag, so
        ' the host has to call this again before the next load.
        Me.IsConfigAvailable = True
    End Sub

    Public Sub ClearConfigNamesAndValues()
        ' With the flag off, UpdateConfigs lists only NA and UpdateInstanceHeight leaves the
        ' height text untouched.
        Me.IsConfigAvailable = False
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        InitializeComponent() ' This call is required by the Windows Form Designer.
        ' Runs once at construction, so the unit choice made here is only a starting value;
        ' LoadObjECAD reads the display units again on each load.
        Call TranslateForm()
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' NAME: TranslateForm                                                     
    '' INPUT:     none                                                                
    '' OUTPUT:    none                                                                 
    '' PURPOSE: Translates form controls.
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TranslateForm()
        'Translate text controls
        cwLanguage.clsLanguage.CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage

        ' Each caption is a fixed entry of the language table, taken after the current language is
        ' set from the options just above.
        Me.lblPartNumber.Text = cwLanguage.clsLanguage.langStr(286)
        Me.lblRefDes.Text = cwLanguage.clsLanguage.langStr(287)
        Me.lblFilter.Text = cwLanguage.clsLanguage.langStr(420)
        Me.lblPlacement.Text = cwLanguage.clsLanguage.langStr(460)
        Me.lblOwner.Text = cwLanguage.clsLanguage.langStr(436)
        Me.lblAngle.Text = cwLanguage.clsLanguage.langStr(916)
        Me.lblSide.Text = cwLanguage.clsLanguage.langStr(438)

        'Fix units at run time
        Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
            ' A DisplayUnits value of 1 selects thou; every other value falls back to millimetres.
            Case 1
                strUnits = cwLanguage.clsLanguage.langStr(1015)
                ConvFactor = UnitsThou
            Case Else
                strUnits = cwLanguage.clsLanguage.langStr(1014)
                ConvFactor = UnitsMM
        End Select

        ' Labels with the units embedded in the text
        Me.lblLayer.Text = cwLanguage.clsLanguage.langStr(1501)
        ' Coordinate captions carry the unit name in brackets; LoadObjECAD rebuilds them, because
        ' the units may differ by then.
        Me.lblCptX.Text = cwLanguage.clsLanguage.langStr(470) & " (" & strUnits & ")"
        Me.lblCptY.Text = cwLanguage.clsLanguage.langStr(471) & " (" & strUnits & ")"
        Me.lblCptZ.Text = cwLanguage.clsLanguage.langStr(1500) & " (" & strUnits & ")"
        Me.lblOffset.Text = cwLanguage.clsLanguage.langStr(462) & " (" & strUnits & ")"
        Me.lblHeight.Text = cwLanguage.clsLanguage.langStr(2165) & " (" & strUnits & ")"
        Me.lblConfig.Text = cwLanguage.clsLanguage.langStr(1672)


        ' Item order is relied on by ShowInfo and UpdateObjECAD: index 0 means filtered in and
        ' index 1 means filtered out.
        Dim strFilter As String() = New String(1) {cwLanguage.clsLanguage.langStr(423), _
                                                    cwLanguage.clsLanguage.langStr(422)}
        Me.cboFilter.Items.Clear()
        Me.cboFilter.Items.AddRange(strFilter)

        ' Index 0 maps to placed and index 1 to unplaced.
        Dim strPlacement As String() = New String(1) {cwLanguage.clsLanguage.langStr(463), _
                                                    cwLanguage.clsLanguage.langStr(464)}
        Me.cboPlacement.Items.Clear()
        Me.cboPlacement.Items.AddRange(strPlacement)

        ' Index 0 maps to unowned, 1 to MCAD and 2 to ECAD, matching the Select Case blocks in
        ' ShowInfo and UpdateObjECAD.
        Dim strOwner As String() = New String(2) {cwLanguage.clsLanguage.langStr(439), _
                                                    cwLanguage.clsLanguage.langStr(1031), _
                                                    cwLanguage.clsLanguage.langStr(1030)}
        Me.cboOwner.Items.Clear()
        Me.cboOwner.Items.AddRange(strOwner)

        ' Index 0 maps to the top side (OnTop True) and index 1 to the bottom.
        Dim strSide As String() = New String(1) {cwLanguage.clsLanguage.langStr(409), _
                                                    cwLanguage.clsLanguage.langStr(412)}
        Me.cboSide.Items.Clear()
        Me.cboSide.Items.AddRange(strSide)

        ' Tooltips repeat each label's caption, unit suffix included, and are not rebuilt by
        ' LoadObjECAD.
        Me.ToolTip1.SetToolTip(Me.lblPartNumber, cwLanguage.clsLanguage.langStr(286))
        Me.ToolTip1.SetToolTip(Me.lblRefDes, cwLanguage.clsLanguage.langStr(287))
        Me.ToolTip1.SetToolTip(Me.lblFilter, cwLanguage.clsLanguage.langStr(420))
        Me.ToolTip1.SetToolTip(Me.lblPlacement, cwLanguage.clsLanguage.langStr(460))
        Me.ToolTip1.SetToolTip(Me.lblOwner, cwLanguage.clsLanguage.langStr(436))
        Me.ToolTip1.SetToolTip(Me.lblAngle, cwLanguage.clsLanguage.langStr(916))
        Me.ToolTip1.SetToolTip(Me.lblSide, cwLanguage.clsLanguage.langStr(438))
        Me.ToolTip1.SetToolTip(Me.lblLayer, cwLanguage.clsLanguage.langStr(1501))
        Me.ToolTip1.SetToolTip(Me.lblCptX, cwLanguage.clsLanguage.langStr(470) & " (" & strUnits & ")")
        Me.ToolTip1.SetToolTip(Me.lblCptY, cwLanguage.clsLanguage.langStr(471) & " (" & strUnits & ")")
        Me.ToolTip1.SetToolTip(Me.lblCptZ, cwLanguage.clsLanguage.langStr(1500) & " (" & strUnits & ")")
        Me.ToolTip1.SetToolTip(Me.lblOffset, cwLanguage.clsLanguage.langStr(462) & " (" & strUnits & ")")
        Me.ToolTip1.SetToolTip(Me.lblHeight, cwLanguage.clsLanguage.langStr(2165) & " (" & strUnits & ")")
        Me.ToolTip1.SetToolTip(Me.lblConfig, cwLanguage.clsLanguage.langStr(1672))

        ' Accept and reject are picture boxes, so they have only tooltips and no caption.
        Me.ToolTip1.SetToolTip(Me.picAccept, cwLanguage.clsLanguage.langStr(937))
        Me.ToolTip1.SetToolTip(Me.picReject, cwLanguage.clsLanguage.langStr(938))

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' NAME: LoadObjECAD       
    '' INPUT:    ref objRevisionIn As clsRevision
    ''          int CptNoIn
    ''          int InstNoIn
    ''          bool ShowPositionInfo
    ''          bool InstantChanges
    ''          byte DisplayMode
    '' OUTPUT:    bool - true if the control loaded correctly                                                      
    ''          
    '' PURPOSE: LoadObjECAD
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Function LoadObjECAD(ByRef objRevisionIn As clsRevision, ByVal CptNoIn As Integer, _
                                ByVal InstNoIn As Integer, ByVal ShowPositionInfo As Boolean, _
                                ByVal InstantChanges As Boolean, ByVal DisplayMode As Byte) As Boolean

        ' Any exception during loading, such as a bad component or instance index, makes the
        ' function return False. Verify then stays False, because ShowInfo sets it again only on
        ' success, so later edits are not written back.
        Try
            ' Cleared first so the control updates below and in ShowInfo do not run UpdateObjECAD
            ' against half-set state.
            Verify = False

            objRevision = objRevisionIn
            InstNo = InstNoIn
            CptNo = CptNoIn

            ' Snapshot taken before any edit; CloseForm and SaveObjECAD restore from it, and the
            ' move baselines below are read from it while it still equals the live model.
            objECADCopy = objRevisionIn.objECAD.CopyOf

            originalX = objECADCopy.Boards(0).Components(CptNoIn).Instances(InstNoIn).Xpos
            originalY = objECADCopy.Boards(0).Components(CptNoIn).Instances(InstNoIn).Ypos
            originalRot = objECADCopy.Boards(0).Components(CptNoIn).Instances(InstNoIn).Rotation

            ' Hides or shows the whole position group (X, Y, absolute Z, offset, angle) with its
            ' labels.
            lblCptX.Visible = ShowPositionInfo
            lblCptY.Visible = ShowPositionInfo
            lblCptZ.Visible = ShowPositionInfo
            lblOffset.Visible = ShowPositionInfo
            lblAngle.Visible = ShowPositionInfo
            numCptX.Visible = ShowPositionInfo
            numCptY.Visible = ShowPositionInfo
            txtCptZ.Visible = ShowPositionInfo
            numOffset.Visible = ShowPositionInfo
            numAngle.Visible = ShowPositionInfo

            ' Enabled and shown here; the read-only mode 1 disables it, and mode 2 hides it with the
            ' height below.
            cboConfig.Enabled = True
            lblHeight.Visible = True
            txtHeight.Visible = True
            lblConfig.Visible = True
            cboConfig.Visible = True

            ' View mode makes everything read-only and shows the EDMD panels. EditInSitu allows
            ' only part number and RefDes, and has no accept or reject buttons. Any other value
            ' makes every field editable.
            Select Case DisplayMode
                Case cwPropsForm.ViewMode.View
                    txtPartNumber.Enabled = False
                    txtRefDes.Enabled = False
                    cboFilter.Enabled = False
                    cboPlacement.Enabled = False
                    cboOwner.Enabled = False
                    cboSide.Enabled = False
                    cboLayer.Enabled = False
                    numCptX.Enabled = False
                    numCptY.Enabled = False
                    txtHeight.Enabled = False
                    cboConfig.Enabled = False
                    numOffset.Enabled = False
                    numAngle.Enabled = False
                    pnlEDMDLabel.Visible = True
                    pnlEDMDValues.Visible = True
                    ' Only reject is offered in view mode, and it closes through CloseForm(True).
                    picAccept.Visible = False
                    picReject.Visible = True
                Case cwPropsForm.ViewMode.EditInSitu
                    txtPartNumber.Enabled = True
                    txtRefDes.Enabled = True
                    cboFilter.Enabled = False
                    cboPlacement.Enabled = False
                    cboOwner.Enabled = False
                    cboLayer.Enabled = False
                    cboSide.Enabled = False
                    numCptX.Enabled = False
                    numCptY.Enabled = False
                    numOffset.Enabled = False
                    numAngle.Enabled = False
                    lblHeight.Visible = False
                    txtHeight.Visible = False
                    lblConfig.Visible = False ' hide config name and value for EDMD
                    cboConfig.Visible = False ' hide config name and value for EDMD
                    pnlEDMDLabel.Visible = False
                    pnlEDMDValues.Visible = False
                    picAccept.Visible = False
                    picReject.Visible = False
                ' Full edit mode. The configuration list keeps the enabled state set above, and
                ' the EDMD panels are hidden.
                Case Else
                    txtPartNumber.Enabled = True
                    txtRefDes.Enabled = True
                    cboFilter.Enabled = True
                    cboPlacement.Enabled = True
                    cboOwner.Enabled = True
                    cboLayer.Enabled = True
                    cboSide.Enabled = True
                    numCptX.Enabled = True
                    numCptY.Enabled = True

                    numOffset.Enabled = True
                    numAngle.Enabled = True
                    txtHeight.Enabled = True
                    pnlEDMDLabel.Visible = False
                    pnlEDMDValues.Visible = False
                    picAccept.Visible = True
                    picReject.Visible = True
            End Select

            'Fix units at run time
            Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
                ' Read again here so a change to the display-unit option made after construction
                ' takes effect on this load.
                Case 1
                    strUnits = cwLanguage.clsLanguage.langStr(1015)
                    ConvFactor = UnitsThou
                Case Else
                    strUnits = cwLanguage.clsLanguage.langStr(1014)
                    ConvFactor = UnitsMM
            End Select

            ' Coordinate labels are rebuilt with the current unit name; their tooltips keep the
            ' text set at construction.
            Me.lblCptX.Text = cwLanguage.clsLanguage.langStr(470) & " (" & strUnits & ")"
            Me.lblCptY.Text = cwLanguage.clsLanguage.langStr(471) & " (" & strUnits & ")"
            Me.lblCptZ.Text = cwLanguage.clsLanguage.langStr(1500) & " (" & strUnits & ")"
            Me.lblOffset.Text = cwLanguage.clsLanguage.langStr(462) & " (" & strUnits & ")"
            Me.lblHeight.Text = cwLanguage.clsLanguage.langStr(2165) & " (" & strUnits & ")"

            ' ShowInfo always ends with Verify True; the line after it then sets the real gate.
            ' With InstantChanges False, user edits neither reach the model nor set dirty.
            Call ShowInfo()
            Verify = InstantChanges

            ' True means the control loaded; False means an exception occurred somewhere above.
            Return True
        Catch
            Return False
        End Try

    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' NAME: ShowInfo      
    '' INPUT:    none                                                                
    '' OUTPUT:    none                                                                 
    '' PURPOSE: Populates the form with the latest values from objECAD
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ShowInfo()
        ' All reads come from the live model, not the snapshot, so a reload shows edits already
        ' written back.
        Verify = False

        'COMPONENT INFORMATION
        Me.txtPartNumber.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).PartNumber
        ' RefDes is set while Verify is False, but it still raises FieldChanged, because that
        ' event is not gated.
        Me.txtRefDes.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).RefDes
        ' Combo positions follow the item order built in TranslateForm.
        If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).IsFilteredOut Then
            cboFilter.SelectedIndex = 1
        Else
            cboFilter.SelectedIndex = 0
        End If
        ' Only eUnPlaced selects index 1; every other placement value shows as placed.
        Select Case objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Placement
            Case clsInstance.InstancePlacement.eUnPlaced
                cboPlacement.SelectedIndex = 1
            Case Else
                cboPlacement.SelectedIndex = 0
        End Select
        ' Any owner other than ECAD or MCAD shows as index 0.
        Select Case objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Owner
            Case clsInstance.InstanceOwner.eECAD
                cboOwner.SelectedIndex = 2
            Case clsInstance.InstanceOwner.eMCAD
                cboOwner.SelectedIndex = 1
            Case Else
                cboOwner.SelectedIndex = 0
        End Select
        ' Rotation is shown as stored, with no unit conversion.
        numAngle.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Rotation
        ' OnTop True selects index 0, and False selects index 1.
        If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).OnTop Then
            cboSide.SelectedIndex = 0
        Else
            cboSide.SelectedIndex = 1
        End If
        ' Stored values are divided by ConvFactor for display; in thou mode a stored 2.54 shows as
        ' 100.
        Me.numCptX.Value = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Xpos / ConvFactor
        Me.numCptY.Value = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Ypos / ConvFactor
        Me.numOffset.Value = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Zpos / ConvFactor
        ' The absolute Z is display-only and is recomputed by the offset, side and layer handlers
        ' after each write-back.
        Me.txtCptZ.Text = (objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).ZAbs / ConvFactor).ToString

        ' Height is shown as stored, without the ConvFactor division used for coordinates;
        ' UpdateObjECAD writes it back the same way.
        Me.txtHeight.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).InstanceHeight.ToString

        'Add nLayers
        Dim strLayers(objRevision.objECAD.nLayers - 1) As String
        ' Builds one entry per layer, so a list position equals the layer index; with zero layers
        ' the array is empty.
        For indx As Integer = 0 To objRevision.objECAD.nLayers - 1
            ' Each name gets a type suffix: non-electrical, electrical, or a third text for any
            ' other type.
            Select Case objRevision.objECAD.Layers.Item(indx).type
                Case clsLayer.layerType.kNonElectrical
                    strLayers(indx) = objRevision.objECAD.Layers.Item(indx).name & " (" & cwLanguage.clsLanguage.langStr(1506) & ")"
                Case clsLayer.layerType.kElectrical
                    strLayers(indx) = objRevision.objECAD.Layers.Item(indx).name & " (" & cwLanguage.clsLanguage.langStr(1505) & ")"
                Case Else
                    strLayers(indx) = objRevision.objECAD.Layers.Item(indx).name & " (" & cwLanguage.clsLanguage.langStr(949) & ")"
            End Select
        Next
        Me.cboLayer.Items.Clear()
        Me.cboLayer.Items.AddRange(strLayers)
        ' The stored layer number is used directly as the list position, which relies on the
        ' one-to-one order built above.
        Me.cboLayer.SelectedIndex = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Layer

        ' Fills the EDMD change and response fields and the status text.
        Me.txtChangeNote.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).EDMDChangeNote
        Me.txtResponseNote.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).EDMDResponseNote
        Me.txtStatus.Text = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Status.ToString

        ' For a changed instance, each position label turns red only where the matching field of
        ' dLocation is non-zero, or where its OnTop is True for the side label.
        If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Changed = clsInstance.InstanceChanged.eChanged Then
            If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).dLocation.Xpos <> 0 Then
                lblCptX.ForeColor = Color.Red
            Else
                lblCptX.ForeColor = System.Drawing.SystemColors.ControlText
            End If

            If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).dLocation.Ypos <> 0 Then
                lblCptY.ForeColor = Color.Red
            Else
                lblCptY.ForeColor = System.Drawing.SystemColors.ControlText
            End If

            If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).dLocation.Zpos <> 0 Then
                lblOffset.ForeColor = Color.Red
            Else
                lblOffset.ForeColor = System.Drawing.SystemColors.ControlText
            End If

            If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).dLocation.Rotation <> 0 Then
                lblAngle.ForeColor = Color.Red
            Else
                lblAngle.ForeColor = System.Drawing.SystemColors.ControlText
            End If

            If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).dLocation.OnTop Then
                lblSide.ForeColor = Color.Red
            Else
                lblSide.ForeColor = System.Drawing.SystemColors.ControlText
            End If
        Else
            ' Instances that are not marked changed get every highlight reset, so colours from a
            ' previous instance do not remain.
            lblCptX.ForeColor = System.Drawing.SystemColors.ControlText
            lblCptY.ForeColor = System.Drawing.SystemColors.ControlText
            lblOffset.ForeColor = System.Drawing.SystemColors.ControlText
            lblAngle.ForeColor = System.Drawing.SystemColors.ControlText
            lblSide.ForeColor = System.Drawing.SystemColors.ControlText
        End If

        ' Rebuilds the configuration list for this component's CAD path and selects the entry that
        ' matches the current height.
        UpdateConfigs(objRevision.objECAD.Boards(0).Components(CptNo).CADPath, "")

        ' Left True even for a non-instant load; LoadObjECAD overrides it just after.
        Verify = True

    End Sub

    ''' <summary>
    ''' Called only from the configuration selection handler, before write-back. It copies the
    ''' chosen configuration's height into the height box, so UpdateObjECAD then stores that value.
    ''' </summary>
    Private Sub UpdateInstanceHeight()
        ' Cleared so setting the height text does not run txtHeight_TextChanged, which would write
        ' back and rebuild the list while its selection is still being handled.
        Verify = False
        If IsConfigAvailable Then
            ' Uses And, so both conditions are always evaluated; ConfigNames is read even when the
            ' selection is NA.
            If (objRevision.objECAD.Boards(0).Components(CptNo).ConfigNames.Count > 0 And cboConfig.Text <> "NA") Then
                For indx As Integer = 0 To objRevision.objECAD.Boards(0).Components(CptNo).ConfigNames.Count - 1
                    ' Names and values are parallel lists. For example, names {A, B} and values
                    ' {1.5, 2.0} with B selected put 2.0 in the height box.
                    If objRevision.objECAD.Boards(0).Components(CptNo).ConfigNames.Item(indx) = cboConfig.Text Then
                        txtHeight.Text = objRevision.objECAD.Boards(0).Components(CptNo).ConfigValues.Item(indx)
                        ' Once a real configuration is chosen, the NA placeholder is taken out of
                        ' the list.
                        If cboConfig.Items.Contains("NA") Then
                            cboConfig.Items.Remove("NA")
                        End If
                        Exit For
                    End If
                Next indx
            ElseIf cboConfig.Text = "NA" Then
                ' Choosing NA sets the height text to 0, which UpdateObjECAD then stores.
                txtHeight.Text = "0"
            End If
        End If
        Verify = True
    End Sub

    ''' <summary>
    ''' Rebuilds the configuration list and picks the entry whose value matches the instance height.
    ''' It is called after ShowInfo fills the panel and again after each gated height edit.
    ''' </summary>
    Private Sub UpdateConfigs(ByVal PartFileName As String, ByVal ConfigName As String)
        Dim ConfigIndex As Integer = 0
        ' -1 means no configuration matched yet.
        Dim SelectedConfig = -1
        Verify = False
        ' Cleared every time, so the NA placeholder is never duplicated across rebuilds.
        cboConfig.Items.Clear()
        If PartFileName <> "" Then
            If IsConfigAvailable Then
                If objRevision.objECAD.Boards(0).Components(CptNo).ConfigNames.Count > 0 Then
                    For Each Config As String In objRevision.objECAD.Boards(0).Components(CptNo).ConfigNames
                        cboConfig.Items.Add(Config)
                        ' Within 0.01 counts as a match, and a later match overwrites an earlier
                        ' one. Height 1.505 against values {1.5, 3.0} gives a difference of 0.005,
                        ' so index 0 is selected.
                        If (Math.Abs(objRevision.objECAD.Boards(0).Components(CptNo).ConfigValues.Item(ConfigIndex) - objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).InstanceHeight) < 0.01) Then
                            SelectedConfig = ConfigIndex
                        End If
                        ConfigIndex = ConfigIndex + 1
                    Next Config
                End If
            End If
        End If
        ' With no CAD path, configurations off, none listed or none matching, NA is added last and
        ' selected, so the list always has a selection.
        If -1 = SelectedConfig Then
            cboConfig.Items.Add("NA")
            cboConfig.SelectedIndex = cboConfig.Items.Count - 1
        Else
            cboConfig.SelectedIndex = SelectedConfig
        End If
        ' Restored here; the selection changes above ran while it was False, so they triggered no
        ' height update or write-back.
        Verify = True
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' NAME: UpdateObjECAD     
    '' INPUT:    bool RefDesChanged                                                                
    '' OUTPUT:    none                                                                 
    '' PURPOSE: Update the latest values from in the form into objECAD
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub UpdateObjECAD(ByVal RefDesChanged As Boolean)

        'COMPONENT INFORMATION
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).PartNumber = Me.txtPartNumber.Text
        ' Copies every editable field from the controls into the live instance, reversing the
        ' mappings in ShowInfo, then raises Recalculated. It runs for every gated edit, so the
        ' whole instance is rewritten each time and not only the changed field.
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).RefDes = Me.txtRefDes.Text
        ' Filtering goes through FilterOut and FilterIn, not a direct property write.
        Select Case cboFilter.SelectedIndex
            Case 1  'Filtered Out
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).FilterOut()
            Case Else   'Filtered in
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).FilterIn()
        End Select
        ' Any index other than 1, including -1, is stored as placed.
        Select Case cboPlacement.SelectedIndex
            Case 1
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Placement = clsInstance.InstancePlacement.eUnPlaced
            Case Else
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Placement = clsInstance.InstancePlacement.ePlaced
        End Select
        ' Any index other than 1 or 2, including -1, is stored as unowned.
        Select Case cboOwner.SelectedIndex
            Case 1
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Owner = clsInstance.InstanceOwner.eMCAD
            Case 2
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Owner = clsInstance.InstanceOwner.eECAD
            Case Else
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Owner = clsInstance.InstanceOwner.eUnowned
        End Select
        ' Empty text is forced to 0 before the value is read, so the value and the text agree.
        If numAngle.Text = "" Then numAngle.Value = 0
        Dim Angle As Double = Convert.ToDouble(numAngle.Value)
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Rotation = Angle
        ' Any index other than 1 stores the instance as on top.
        Select Case cboSide.SelectedIndex
            Case 1
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).OnTop = False
            Case Else
                objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).OnTop = True
        End Select
        ' The list position is stored as the layer number; ShowInfo relies on the same one-to-one
        ' order.
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Layer = Me.cboLayer.SelectedIndex

        If numCptX.Text = "" Then numCptX.Value = 0
        ' The display value is multiplied back to stored units; 100 thou becomes 2.54.
        Dim X As Double = Convert.ToDouble(numCptX.Value) * ConvFactor
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Xpos = X

        If numCptY.Text = "" Then numCptY.Value = 0
        Dim Y As Double = Convert.ToDouble(numCptY.Value) * ConvFactor
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Ypos = Y

        If numOffset.Text = "" Then numOffset.Value = 0
        ' The offset is converted the same way; its absolute Z is refreshed by the handler that
        ' called this method.
        objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Zpos = Convert.ToDouble(numOffset.Value) * ConvFactor

        ' With the move-components option on, plated holes tied to this instance follow its move
        ' and rotation.
        If cwOPTDEF.clsOptions.Instance.MoveComponents Then
            ' Deltas are old minus new, so subtracting them moves holes with the component. For
            ' example, X moving from 10 to 12 gives dX = -2, and a hole at 5 goes to 7.
            Dim dX As Double = originalX - X
            Dim dY As Double = originalY - Y
            Dim dRot As Double = originalRot - Angle
            If (dX <> 0 Or dY <> 0 Or dRot <> 0) Then
                ' Iterates the instance's associated-hole indexes; each entry is an index into
                ' Boards(0).PlatedHoles.
                For i As Integer = 0 To objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).nAssocatedHoles - 1
                    Dim nHole As Integer = objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).associatedHoles(i)
                    objRevision.objECAD.Boards(0).PlatedHoles(nHole).Xpos = objRevision.objECAD.Boards(0).PlatedHoles(nHole).Xpos - dX
                    objRevision.objECAD.Boards(0).PlatedHoles(nHole).Ypos = objRevision.objECAD.Boards(0).PlatedHoles(nHole).Ypos - dY
                    ' After shifting, the hole's first instance location is rotated about the
                    ' component's new position by the new angle minus the old one.
                    objRevision.objECAD.Boards(0).PlatedHoles(nHole).Instances(0).Location.RotateAroundPoint(objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Xpos, objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).Ypos, -dRot)
                Next
                ' The baselines move to the new position, so the next edit shifts the holes only
                ' by its own increment instead of the total.
                originalX = X
                originalY = Y
                originalRot = Angle
            End If
        End If

        ' Empty or non-numeric text leaves the stored height unchanged. Otherwise the text goes
        ' through VB's implicit conversion to Double.
        If txtHeight.Text.Length <> 0 And IsNumeric(txtHeight.Text) Then
            objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).InstanceHeight = Me.txtHeight.Text
        End If
        'Raise Event to notify zpos/z variables updated in changes form
        RaiseEvent Recalculated(RefDesChanged)

    End Sub

    ''' <summary>
    ''' Each editor handler follows the same pattern: write back only when gated and loaded, then
    ''' mark the panel dirty when gated.
    ''' </summary>
    Private Sub txtPartNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartNumber.TextChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub

    ''' <summary>
    ''' Passes True so listeners of Recalculated know the reference designator may have changed.
    ''' </summary>
    Private Sub txtRefDes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefDes.TextChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(True)
        If Verify = True Then dirty = True
        ' Raised even while Verify is False, so loading also notifies listeners.
        RaiseEvent FieldChanged()
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub

    Private Sub cboPlacement_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPlacement.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub

    Private Sub cboOwner_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOwner.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub

    Private Sub numAngle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numAngle.ValueChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub

    Private Sub numCptX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCptX.ValueChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub
    Private Sub numCptY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numCptY.ValueChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub

    Private Sub numOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOffset.ValueChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
        ' The absolute Z is re-read from the model after write-back, so it reflects the new
        ' offset.
        txtCptZ.Text = (objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).ZAbs / ConvFactor).ToString
    End Sub

    Private Sub cboSide_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSide.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
        ' Re-reads the absolute Z after the side change has been written back.
        txtCptZ.Text = (objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).ZAbs / ConvFactor).ToString
    End Sub

    Private Sub cboLayer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLayer.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
        ' Re-reads the absolute Z after the layer change has been written back.
        txtCptZ.Text = (objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).ZAbs / ConvFactor).ToString
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
        If Verify Then
            ' Rebuilds the configuration list so it selects the configuration matching the typed
            ' height, or NA if none does. UpdateConfigs clears Verify itself, so its selection
            ' change does not come back here.
            UpdateConfigs(objRevision.objECAD.Boards(0).Components(CptNo).CADPath, "")
        End If
    End Sub

    Private Sub cboConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboConfig.SelectedIndexChanged
        If Verify Then
            ' The configuration's height must reach the height box before UpdateObjECAD reads it;
            ' swapping these two steps would store the old height.
            UpdateInstanceHeight()
        End If
        If Verify And Not objRevision Is Nothing Then UpdateObjECAD(False)
        If Verify = True Then dirty = True
    End Sub


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' NAME: picAccept_Click      
    '' INPUT:    none                                                                
    '' OUTPUT:    none                                                                 
    '' PURPOSE: Keep the values from the form in objECAD and close the control
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub picAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.Click
        ' Edits are already in the model, so accepting only turns off configuration handling and
        ' closes without a prompt.
        Me.IsConfigAvailable = False
        Call CloseForm(False)
    End Sub

    Private Sub picReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.Click
        ' Rejecting turns off configuration handling, then closes with the option to discard
        ' edits.
        Me.IsConfigAvailable = False
        Call CloseForm(True)
    End Sub

    ''' <summary>
    ''' Shared close path for both buttons; only the reject path can restore the snapshot.
    ''' </summary>
    Private Sub CloseForm(ByVal discardChanges As Boolean)
        If discardChanges Then
            ' A reject with no gated edit closes without a prompt.
            If dirty Then
                ' Only a No answer restores the snapshot; Yes keeps the live edits.
                If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    'dont save changes
                    Dim RefDesChanged As Boolean
                    ' RefDes is compared before restoring, because after the restore the live
                    ' value equals the snapshot value.
                    If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).RefDes = objECADCopy.Boards(0).Components(CptNo).Instances(InstNo).RefDes Then
                        RefDesChanged = False
                    Else
                        RefDesChanged = True
                    End If
                    ' Replaces the revision's model with CopyOf of the snapshot, not the snapshot
                    ' object itself, the same way the snapshot was taken in LoadObjECAD.
                    objRevision.objECAD = objECADCopy.CopyOf
                    ' Selection is cleared before Recalculated, so listeners recalculate against
                    ' the restored model with no stale selection.
                    RaiseEvent ClearSelectedInstances()
                    RaiseEvent Recalculated(RefDesChanged)
                End If
            End If
        End If
        ' Reset on every path, including a Yes answer and a close with no prompt.
        dirty = False
        ' Raised last, after any restore and its events.
        RaiseEvent CloseControl()
    End Sub

    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        ' Hover images swap on enter and leave by resource name.
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20_over"), Bitmap)
    End Sub

    Private Sub picAccept_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20"), Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), Bitmap)
    End Sub

    ''' <summary>
    ''' Same prompt and restore as the reject path of CloseForm, but it does not clear the selection
    ''' or close the panel. It returns True whether or not anything was restored, and False only if
    ''' an exception is raised.
    ''' </summary>
    Public Function SaveObjECAD() As Boolean
        Try
            If dirty Then
                ' Asks only when a gated edit was made; a No answer puts the snapshot back.
                If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    'dont save changes
                    Dim RefDesChanged As Boolean
                    If objRevision.objECAD.Boards(0).Components(CptNo).Instances(InstNo).RefDes = objECADCopy.Boards(0).Components(CptNo).Instances(InstNo).RefDes Then
                        RefDesChanged = False
                    Else
                        RefDesChanged = True
                    End If
                    ' The model is replaced after the RefDes comparison above, for the same reason
                    ' as in CloseForm.
                    objRevision.objECAD = objECADCopy.CopyOf
                    RaiseEvent Recalculated(RefDesChanged)
                End If
            End If
            ' Cleared even when the user keeps the edits, so a later close does not ask again.
            dirty = False
            Return True
        Catch
            ' Any exception in the comparison or restore is reported as False, and dirty keeps its
            ' value.
            Return False
        End Try
    End Function

End Class
