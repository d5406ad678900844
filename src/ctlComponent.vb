' Hosts an editor panel for one component's properties. ShowComponent keeps the live component and
' a backup copy, ShowInfo fills the controls from it, and UpdateComponentObject writes the
' controls back, either on every edit when instant changes are on or when picAccept is clicked.
' The backup drives IsDirtyFlag and the reverts done by SaveComponent and picReject_Click.
' SetDisplayMode chooses which controls show and builds the option-defined property boxes, and
' EnableControl then locks fields per mode. A second set of property boxes is added and removed on
' request, found again by control name, and reported back through events.
Option Explicit On
Option Strict On

Imports System.Reflection
Imports System.Text.RegularExpressions
Imports cwDatabase
Imports cwLanguage
Imports cwOPTDEF
Public Class ctlComponent
    ''' <summary>
    ''' Shared library instance. Here it lists the database custom properties as (key, name) pairs
    ''' and reads a stored property value by component ID.
    ''' </summary>
    Private objDatabase As clsLibrary = clsLibrary.Instance
    ''' <summary>
    ''' The component being edited, and the target of every write-back. It is set to Nothing after
    ''' accept, which also stops the change handlers from writing.
    ''' </summary>
    Private objComponent As cwUDTDEF.clsComponent
    ''' <summary>
    ''' Backup taken in ShowComponent before ShowInfo runs, so it holds the values from before
    ''' ShowInfo fills in defaults. IsDirtyFlag and the revert paths compare with it and copy from
    ''' it. While it is Nothing, IsDirtyFlag reports no changes.
    ''' </summary>
    Private objCopyOfComponent As cwUDTDEF.clsComponent
    ''' <summary>
    ''' Resource manager for this assembly's embedded images: the folder icon, the accept/reject
    ''' states and the no-preview picture.
    ''' </summary>
    Private rm As Resources.ResourceManager = New Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", _
        System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' When True, TranslateForm replaces the browse button image with the folder icon from
    ''' resources.
    ''' </summary>
    Private UseNewIcons As Boolean = True
    ''' <summary>
    ''' Height of SplitContainerVertical, recorded at the end of each SetDisplayMode call.
    ''' ResetVerticalSplitContainerHeight returns to it after added property rows have grown the
    ''' container.
    ''' </summary>
    Private verticalSplitActualHeight As Integer = 0
    ''' <summary>
    ''' Divisor from stored values to displayed values: ShowInfo shows stored / ConvFactor, and
    ''' write-back stores displayed * ConvFactor. It is 1.0 unless display units are Metric, where
    ''' 25.4 / 1000 = 0.0254 makes a stored 0.254 show as 10.
    ''' </summary>
    Private ConvFactor As Double
    ''' <summary>
    ''' When True, every edit in the watched controls is written straight into objComponent.
    ''' ShowComponent clears it while ShowInfo fills the controls, then sets it from InstantChanges.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Application name, used as the caption of the message boxes here.
    ''' </summary>
    Private AppName As String
    ''' <summary>
    ''' Layout modes. Not_Set is the starting value, so the first SetDisplayMode call always differs
    ''' from it and applies a layout.
    ''' </summary>
    Public Enum PropDisplayStyle As Byte
        CircuitWorks_Default
        CircuitWorks_EDMD
        SolidWorks
        Library
        Not_Set = 99
    End Enum
    ''' <summary>
    ''' Current layout mode. EnableControl, ShowInfo, UpdateComponentObject and the build status
    ''' handler branch on it, and no EnableControl case matches while it is still Not_Set.
    ''' </summary>
    Private DisplayMode As PropDisplayStyle = PropDisplayStyle.Not_Set
    ''' <summary>
    ''' The label and text box created most recently by SetCustomPropertyControlsInRightPanel. Later
    ''' code finds these controls by their generated names, not through these fields.
    ''' </summary>
    Private lblCustomPropName As Label
    Private txtCustomPropValue As TextBox

    ''' <summary>
    ''' One label and one text box per option-defined property, index-aligned and created by
    ''' SetDisplayMode. Each text box's Tag holds the property key, or the name when the key is
    ''' empty, and ShowInfo and UpdateComponentObject match properties by that Tag.
    ''' </summary>
    Private lblCustomProps() As Label
    Private txtCustomProps() As TextBox
    ''' <summary>
    ''' Last value passed to EnableControl. While it is False, the build status handler exits early
    ''' and the accept/reject hover images keep their disabled look.
    ''' </summary>
    Private FormEnabled As Boolean = True
    ''' <summary>
    ''' Event is fired when the user set a new value for a custom property
    ''' Sets the new value in database for the specified property 
    ''' </summary>
    Event SetNewCustomPropertValueInDatabase(ByVal newPropVale As String, ByVal propKey As Integer, ByVal propName As String)

    ''' <summary>
    ''' Event is fired when the window is resized and after all other control values already filled (in method ShowComponent)
    ''' Sets the custom properties values and account for custom properties changes
    ''' </summary>
    Event SetCustomPropertiesValuesInRightPanel()
    ''' <summary>
    ''' Event that is fired when add new custom property button is clicked
    ''' </summary>
    Event AddNewCustomPropertyButton()

    ''' <summary>
    ''' Event that is fired when delete custom property button is clicked
    ''' </summary>
    Event DeleteCustomPropertyButton()
    ''' <summary>
    ''' Event that is fired when edit custom property button is clicked
    ''' </summary> 
    Event EditPropertiesButton()
    ''' <summary>
    ''' Raised after picAccept_Click has validated the form and written the component back.
    ''' </summary>
    Event OKButton()
    ''' <summary>
    ''' Raised at the end of picReject_Click, after any revert.
    ''' </summary>
    Event CancelButton()
    ''' <summary>
    ''' Raised when component data may have changed: after each write-back and after a revert.
    ''' </summary>
    Event Recalculated()
    ''' <summary>
    ''' Raised on every text change of the package name or part number, whether or not the change is
    ''' written back.
    ''' </summary>
    Event FieldChanged()
    ''' <summary>
    ''' Event that is fired when file name and document ID for a selected component are needed
    ''' </summary>
    ''' <param name="strFileNameIn">string, the file name of the selected component</param>
    ''' <param name="docNameOut">string, the returned document name</param>
    ''' <param name="docIDOut">string, the returned document ID</param>
    Event GetComponentFileNameAndDocID(ByVal strFileNameIn As String, ByRef docNameOut As String, ByRef docIDOut As String)

    ''' <summary>
    ''' InitializeComponent must come first, because TranslateForm sets text and items on the
    ''' designer-created controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TranslateForm()
    End Sub

    ''' <summary>
    ''' Loads localized captions, tool tips and combo items, and sets ConvFactor from the display
    ''' units. The item order carries meaning elsewhere: orientation value n maps to cbOrientation
    ''' item n - 1, so the six orientation items must stay in this order.
    ''' </summary>
    Private Sub TranslateForm()
        ' The language must be set before any langStr lookup below.
        clsLanguage.CurrentLanguage = clsOptions.Instance.CurrentLanguage
        AppName = cwOPTDEF.clsOptions.Instance.AppName

        ' ShowInfo repeats this unit selection, so a change of display units made after
        ' construction takes effect on the next ShowComponent.
        Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
            Case cwOPTDEF.clsOptions.SizeUnit_enum.Metric
                lblHeight.Text = clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1015) & ")"
                lblOffsets.Text = clsLanguage.langStr(814) & " (" & clsLanguage.langStr(1015) & ")"
                ToolTip1.SetToolTip(lblHeight, clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1015) & ")")
                ConvFactor = 25.4 / 1000.0
            Case Else
                lblHeight.Text = clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1014) & ")"
                lblOffsets.Text = clsLanguage.langStr(814) & " (" & clsLanguage.langStr(1014) & ")"
                ToolTip1.SetToolTip(lblHeight, clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1014) & ")")
                ConvFactor = 1.0
        End Select
        lblPackageName.Text = clsLanguage.langStr(383)
        lblPartNumber.Text = clsLanguage.langStr(382)
        lblDeviceClass.Text = clsLanguage.langStr(2125)
        lblType.Text = clsLanguage.langStr(1669)
        lblBuildStatus.Text = clsLanguage.langStr(425)
        lblPath.Text = clsLanguage.langStr(1671)
        lblConfigName.Text = clsLanguage.langStr(1672)
        lblRefDes.Text = clsLanguage.langStr(812)
        lblInstances.Text = clsLanguage.langStr(426)
        lblRotation.Text = clsLanguage.langStr(461)
        lblOrientation.Text = clsLanguage.langStr(815) & " (" & clsLanguage.langStr(816) & ")"

        ' Index 0 stands for BUILDNEW and index 1 for LIBRARY in ShowInfo, UpdateComponentObject,
        ' ValidateComponentDetails and the build status handler.
        Dim StrValues() As String = {clsLanguage.langStr(428), clsLanguage.langStr(429)}
        cboBuildStatus.Items.Clear()
        cboBuildStatus.Items.AddRange(StrValues)

        ' Index 0 maps to eComponent, and every other index maps to eMechanicalComponent.
        Dim TypeStr() As String = {clsLanguage.langStr(431), clsLanguage.langStr(430)}
        cboType.Items.Clear()
        cboType.Items.AddRange(TypeStr)
        'orientations List
        cbOrientation.Items.Add(clsLanguage.langStr(334) & " (z= +Z)")
        cbOrientation.Items.Add(clsLanguage.langStr(335) & " (z= +Y)")
        cbOrientation.Items.Add(clsLanguage.langStr(336) & " (z= +X)")
        cbOrientation.Items.Add(clsLanguage.langStr(334) & " (z= -Z)")
        cbOrientation.Items.Add(clsLanguage.langStr(335) & " (z= -Y)")
        cbOrientation.Items.Add(clsLanguage.langStr(336) & " (z= -X)")
        ToolTip1.SetToolTip(lblPackageName, clsLanguage.langStr(383))
        ToolTip1.SetToolTip(lblPartNumber, clsLanguage.langStr(382))
        ToolTip1.SetToolTip(lblType, clsLanguage.langStr(1669))
        ToolTip1.SetToolTip(lblBuildStatus, clsLanguage.langStr(425)) 'BuildStatus
        ToolTip1.SetToolTip(lblPath, clsLanguage.langStr(1671)) 'SW Component Path
        ToolTip1.SetToolTip(btnOpenPart, clsLanguage.langStr(936)) 'Browse for Component
        ToolTip1.SetToolTip(lblConfigName, clsLanguage.langStr(1672)) 'SW Configuration Name
        ToolTip1.SetToolTip(lblRefDes, clsLanguage.langStr(812)) 'Ref. Des. Prefix
        ToolTip1.SetToolTip(lblInstances, clsLanguage.langStr(426)) 'No of Instances
        ToolTip1.SetToolTip(lblOffsets, clsLanguage.langStr(814)) 'X,Y and Z Offsets
        ToolTip1.SetToolTip(lblRotation, clsLanguage.langStr(461)) 'Rotation (Degrees)
        ToolTip1.SetToolTip(lblOrientation, clsLanguage.langStr(815) & " (" & clsLanguage.langStr(816) & ")") 'Orientation
        ToolTip1.SetToolTip(picAccept, clsLanguage.langStr(937)) 'Accept Changes
        ToolTip1.SetToolTip(picReject, clsLanguage.langStr(938)) 'Reject Changes
        ToolTip1.SetToolTip(btnAddNewCustomProp, clsLanguage.langStr(2134))
        ToolTip1.SetToolTip(btnDeleteCustomProp, clsLanguage.langStr(2144))
        ToolTip1.SetToolTip(btnEditProperty, clsLanguage.langStr(2147))
        If UseNewIcons Then btnOpenPart.Image = DirectCast(rm.GetObject("i_folder_20"), System.Drawing.Bitmap)
    End Sub

    ''' <summary>
    ''' Show component properties for a For a selected component
    ''' so that the user can edit the properties and save them.
    ''' </summary>
    ''' <param name="objComponentIn">cwUDTDEF.clsComponent, the selected component</param>
    ''' <param name="InstantChanges">boolean, true = save instant changes </param>
    ''' <returns>boolean, true = function succeeded, false - otherwise</returns>
    Public Function ShowComponent(ByRef objComponentIn As cwUDTDEF.clsComponent, _
                                  ByVal InstantChanges As Boolean) As Boolean
        Try
            ' Cleared first so that the change events fired while ShowInfo fills the controls do
            ' not call UpdateComponentObject on a half-filled form.
            Verify = False
            objComponent = objComponentIn
            'create a temp/backup copy of the component in case the user click the reject changes button
            objCopyOfComponent = objComponentIn.CopyNoSerialise()
            'assign the correct type of the component
            objCopyOfComponent.Type = objComponentIn.Type
            ' The backup is taken before this call, so defaults that ShowInfo writes into the
            ' component are not in the backup. For example, an empty RefDesPrefix becomes a
            ' derived prefix only in the component. IsDirtyFlag accounts for that gap.
            ShowInfo(objComponent)
            'check if we want to save changes instant 
            'without click the apply button or not
            If InstantChanges Then
                Verify = True
            Else
                Verify = False
            End If
            Return True
        Catch ex As Exception
            ' Any failure is shown as the full exception text and reported as False. This includes
            ' a Nothing component, whose copy call throws.
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Called from the external app (ex: ComD.vb) when a node
    ''' (different than the one that is actually selected into the TreeView control)
    ''' is selected by the user. We want to ask if the user wants to save
    ''' the changes done in the actual selected node (component).
    ''' </summary>
    ''' <returns>boolean, true = function succeeded, false - otherwise</returns>
    Public Function SaveComponent() As Boolean
        ' Returns True both when nothing changed and after the user has answered. Only an
        ' exception gives False.
        Try
            'verify if the actual selected component
            'is changed since we first select it in TreeView
            If Not (IsDirtyFlag()) Then
                Return True
            End If
            'component is dirty ask if user want to save changes
            If (MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No) Then
                objComponent.Name = objCopyOfComponent.Name
                txtPackageName.Text = objCopyOfComponent.Name
                objComponent.PartNumber = objCopyOfComponent.PartNumber
                txtPartNumber.Text = objCopyOfComponent.PartNumber
                objComponent.DeviceClass = objCopyOfComponent.DeviceClass
                txtDeviceClass.Text = objCopyOfComponent.DeviceClass
                objComponent.Type = objCopyOfComponent.Type
                ' Only the two known types move the combo; any other type leaves its selection as
                ' it is.
                If (objComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.eComponent) Then
                    cboType.SelectedIndex = 0
                ElseIf (objComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.eMechanicalComponent) Then
                    cboType.SelectedIndex = 1
                End If
                objComponent.Height = objCopyOfComponent.Height
                objComponent.Buildstatus = objCopyOfComponent.Buildstatus
                objComponent.CADPath = objCopyOfComponent.CADPath
                objComponent.CADConfig = objCopyOfComponent.CADConfig
                objComponent.RefDesPrefix = objCopyOfComponent.RefDesPrefix
                objComponent.Shape.Xpos = objCopyOfComponent.Shape.Xpos
                objComponent.Shape.Ypos = objCopyOfComponent.Shape.Ypos
                objComponent.Shape.Zpos = objCopyOfComponent.Shape.Zpos
                objComponent.Shape.Rotation = objCopyOfComponent.Shape.Rotation
                objComponent.Orientation = objCopyOfComponent.Orientation
                ' Lets listeners refresh after the revert.
                RaiseEvent Recalculated()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "Properties Dialogs cases"

    ''' <summary>
    ''' Set the display mode in order to hide/show specific controls
    ''' based on a display mode parameter.
    ''' Also, we to this in order to hide specific panels and customize
    ''' the properties dialog in order to be accessible from CircuitWorks or 
    ''' from SolidWorsk.
    ''' </summary>
    ''' <param name="DisplayModeIn">PropDisplayStyle, the selected display mode</param>
    Public Sub SetDisplayMode(ByVal DisplayModeIn As PropDisplayStyle)
        'set the right splitContainer1 - we will display the properties
        'and set the right panel of splitcontainer2 - we will display the preview
        If (DisplayModeIn <> Me.DisplayMode) Then
            Me.DisplayMode = DisplayModeIn
            Dim top As Integer
            Select Case Me.DisplayMode
                Case PropDisplayStyle.Library
                    txtInstances.Visible = False
                    lblInstances.Visible = False
                    txtXOffset.Visible = clsOptions.Instance.ShowLibraryOffsets
                    txtYOffset.Visible = clsOptions.Instance.ShowLibraryOffsets
                    txtZOffset.Visible = clsOptions.Instance.ShowLibraryOffsets
                    txtRotation.Visible = clsOptions.Instance.ShowLibraryOffsets
                    cbOrientation.Visible = clsOptions.Instance.ShowLibraryOffsets
                    lblOffsets.Visible = clsOptions.Instance.ShowLibraryOffsets
                    lblRotation.Visible = clsOptions.Instance.ShowLibraryOffsets
                    lblOrientation.Visible = clsOptions.Instance.ShowLibraryOffsets
                    picReject.Visible = True
                    picAccept.Visible = True
                    ' Library mode gives the upper pane half the height; the other modes give it a
                    ' third.
                    SplitContainerHorizontal.SplitterDistance = CInt(SplitContainerHorizontal.Height / 2.0)
                    ' top is the Top of the last visible standard row. It is the base below for
                    ' the container height and for any new rows.
                    If clsOptions.Instance.ShowLibraryOffsets Then
                        top = cbOrientation.Top
                    Else
                        top = txtRDSeed.Top
                    End If
                Case PropDisplayStyle.CircuitWorks_Default
                    txtInstances.Visible = True
                    lblInstances.Visible = True
                    txtXOffset.Visible = False
                    txtYOffset.Visible = False
                    txtZOffset.Visible = False
                    txtRotation.Visible = False
                    cbOrientation.Visible = False
                    lblOffsets.Visible = False
                    lblRotation.Visible = False
                    lblOrientation.Visible = False
                    picReject.Visible = True
                    picAccept.Visible = True
                    SplitContainerHorizontal.SplitterDistance = CInt(SplitContainerHorizontal.Height / 3.0)
                    top = txtInstances.Top
                Case PropDisplayStyle.CircuitWorks_EDMD
                    txtInstances.Visible = True
                    lblInstances.Visible = True
                    txtXOffset.Visible = False
                    txtYOffset.Visible = False
                    txtZOffset.Visible = False
                    txtRotation.Visible = False
                    cbOrientation.Visible = False
                    lblOffsets.Visible = False
                    lblRotation.Visible = False
                    lblOrientation.Visible = False
                    picAccept.Visible = False
                    picReject.Visible = True
                    SplitContainerHorizontal.SplitterDistance = CInt(SplitContainerHorizontal.Height / 3.0)
                    top = txtInstances.Top
                Case PropDisplayStyle.SolidWorks
                    txtInstances.Visible = False
                    lblInstances.Visible = False
                    txtXOffset.Visible = False
                    txtYOffset.Visible = False
                    txtZOffset.Visible = False
                    txtRotation.Visible = False
                    cbOrientation.Visible = False
                    lblOffsets.Visible = False
                    lblRotation.Visible = False
                    lblOrientation.Visible = False
                    picReject.Visible = False
                    picAccept.Visible = False
                    SplitContainerHorizontal.SplitterDistance = CInt(SplitContainerHorizontal.Height / 3.0)
                    top = txtRDSeed.Top
            End Select
            ' Without option-defined properties, the container ends a fixed 43 pixels below that
            ' row.
            SplitContainerVertical.Height = top + 43
            If cwOPTDEF.clsOptions.Instance.ThermalSetComponentProperties Then
                Dim propNames() As String = Nothing, propKeys() As String = Nothing, propTags() As String = Nothing, _
                    propDefaultValues() As String = Nothing, propTypes() As String = Nothing
                ' Fills the five arrays through ByRef arguments; only the names and keys are used
                ' here.
                clsOptions.Instance.GetThermalPropertyOptions(False, propNames, propKeys, propTags, propDefaultValues, propTypes)
                ' The count comes from the array's upper bound, so three names give
                ' numOfProperties = 3.
                Dim numOfProperties As Integer = UBound(propNames) + 1
                ' One extra row of spacing plus one row per property: with 3 properties the height
                ' is top + 4 * VERTICALDISTANCE.
                SplitContainerVertical.Height = top + GlobalConstants.VERTICALDISTANCE + numOfProperties * GlobalConstants.VERTICALDISTANCE

                ' Any previous arrays are replaced. Labels go in Panel1 and text boxes in Panel2,
                ' so each pair lines up across the splitter.
                ReDim lblCustomProps(numOfProperties - 1)
                ReDim txtCustomProps(numOfProperties - 1)
                For idx As Integer = 0 To numOfProperties - 1
                    lblCustomProps(idx) = New Label
                    txtCustomProps(idx) = New TextBox
                    lblCustomProps(idx).Parent = SplitContainerVertical.Panel1
                    lblCustomProps(idx).Left = GlobalConstants.LBLLEFTPAD
                    txtCustomProps(idx).Parent = SplitContainerVertical.Panel2
                    txtCustomProps(idx).Left = GlobalConstants.TXTLEFTPAD
                    ' Row idx sits (idx + 1) rows below top. The text box uses a fixed 28-pixel
                    ' first offset instead of one full row.
                    lblCustomProps(idx).Top = top + GlobalConstants.VERTICALDISTANCE + idx * GlobalConstants.VERTICALDISTANCE
                    txtCustomProps(idx).Top = top + 28 + idx * GlobalConstants.VERTICALDISTANCE
                    lblCustomProps(idx).Width = Me.SplitContainerVertical.Width - GlobalConstants.HORIZONTALDISTANCE
                    lblCustomProps(idx).Height = GlobalConstants.LBLCTRLHEIGHT
                    lblCustomProps(idx).Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    lblCustomProps(idx).TextAlign = ContentAlignment.MiddleLeft
                    lblCustomProps(idx).Text = propNames(idx)
                    lblCustomProps(idx).AutoEllipsis = True
                    ' The text box fills Panel2 from the splitter to the right edge, less 8
                    ' pixels.
                    txtCustomProps(idx).Width = Me.SplitContainerVertical.Width - Me.SplitContainerVertical.SplitterDistance - 8
                    txtCustomProps(idx).Height = GlobalConstants.TXTCTRLHEIGHT
                    txtCustomProps(idx).Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                    txtCustomProps(idx).Tag = propKeys(idx)
                    ' Disabled in SolidWorks mode. EnableControl skips these boxes in that mode,
                    ' so they stay disabled.
                    txtCustomProps(idx).Enabled = (DisplayModeIn <> PropDisplayStyle.SolidWorks)
                    ' An empty key falls back to the property name, which ShowInfo and
                    ' UpdateComponentObject then use as the lookup key.
                    If (propKeys(idx) = "") Then txtCustomProps(idx).Tag = propNames(idx)
                Next
            End If
        End If
        ' Recorded after any growth above, so ResetVerticalSplitContainerHeight returns to the
        ' layout without the rows added later.
        verticalSplitActualHeight = Me.SplitContainerVertical.Height

    End Sub

#End Region

#Region "Enable/Disable Control and Clear Controls"

    ''' <summary>
    ''' Applies per-mode editability. Text boxes use ReadOnly while combos and buttons use Enabled.
    ''' Library keeps build status disabled and touches the offsets only when they are shown.
    ''' CircuitWorks_EDMD locks everything except reject, and SolidWorks leaves only name and part
    ''' number editable.
    ''' </summary>
    Public Sub EnableControl(ByVal enable As Boolean)
        Me.FormEnabled = enable
        Select Case (Me.DisplayMode)
            Case PropDisplayStyle.Library
                txtPackageName.ReadOnly = Not enable
                txtPartNumber.ReadOnly = Not enable
                txtDeviceClass.ReadOnly = Not enable
                cboType.Enabled = enable
                numHeight.Enabled = enable
                ' Build status stays disabled in Library mode even when enabling.
                cboBuildStatus.Enabled = False
                btnOpenPart.Enabled = enable
                cbConfigs.Enabled = enable
                txtRDSeed.ReadOnly = Not enable
                If clsOptions.Instance.ShowLibraryOffsets Then
                    txtXOffset.ReadOnly = Not enable
                    txtYOffset.ReadOnly = Not enable
                    txtZOffset.ReadOnly = Not enable
                    txtRotation.ReadOnly = Not enable
                    cbOrientation.Enabled = enable
                End If
                ' The accept/reject images follow the enabled state. The hover handlers check
                ' FormEnabled, so they do not overwrite the disabled images.
                If enable Then
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
                    picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
                Else
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_Disabled"), System.Drawing.Bitmap)
                    picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_Disabled"), System.Drawing.Bitmap)
                End If
                picAccept.Enabled = enable
                picReject.Enabled = enable

            Case PropDisplayStyle.CircuitWorks_Default
                txtPackageName.ReadOnly = Not enable
                txtPartNumber.ReadOnly = Not enable
                txtDeviceClass.ReadOnly = Not enable
                cboType.Enabled = enable
                numHeight.Enabled = enable
                cboBuildStatus.Enabled = enable
                btnOpenPart.Enabled = enable
                cbConfigs.Enabled = enable
                txtRDSeed.ReadOnly = Not enable
                txtXOffset.ReadOnly = True
                txtYOffset.ReadOnly = True
                txtZOffset.ReadOnly = True
                txtRotation.ReadOnly = True
                cbOrientation.Enabled = False
                If enable Then
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
                    picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
                Else
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_Disabled"), System.Drawing.Bitmap)
                    picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_Disabled"), System.Drawing.Bitmap)
                End If
                picAccept.Enabled = enable
                picReject.Enabled = enable

            Case PropDisplayStyle.CircuitWorks_EDMD
                txtPackageName.ReadOnly = True
                txtPartNumber.ReadOnly = True
                txtDeviceClass.ReadOnly = True
                cboType.Enabled = False
                numHeight.Enabled = False
                cboBuildStatus.Enabled = False
                btnOpenPart.Enabled = False
                cbConfigs.Enabled = False
                txtRDSeed.ReadOnly = True
                txtXOffset.ReadOnly = True
                txtYOffset.ReadOnly = True
                txtZOffset.ReadOnly = True
                txtRotation.ReadOnly = True
                cbOrientation.Enabled = False
                If enable Then
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
                Else
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_Disabled"), System.Drawing.Bitmap)
                End If
                ' Accept always shows its disabled image in this mode and cannot be clicked.
                picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_Disabled"), System.Drawing.Bitmap)
                picAccept.Enabled = False
                picReject.Enabled = enable

            Case PropDisplayStyle.SolidWorks
                txtPackageName.ReadOnly = Not enable
                txtPartNumber.ReadOnly = Not enable
                txtDeviceClass.ReadOnly = True
                cboType.Enabled = False
                ' In this mode the height box is made read-only instead of being disabled.
                numHeight.ReadOnly = True
                cboBuildStatus.Enabled = False
                btnOpenPart.Enabled = False
                cbConfigs.Enabled = False
                txtRDSeed.ReadOnly = True
                txtXOffset.ReadOnly = True
                txtYOffset.ReadOnly = True
                txtZOffset.ReadOnly = True
                txtRotation.ReadOnly = True
                cbOrientation.Enabled = False
                If enable Then
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
                    picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
                Else
                    picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_Disabled"), System.Drawing.Bitmap)
                    picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_Disabled"), System.Drawing.Bitmap)
                End If
                picAccept.Enabled = enable
                picReject.Enabled = enable
        End Select
        ' The option-defined boxes follow the flag except in SolidWorks mode, where they keep the
        ' disabled state set when they were created.
        If (cwOPTDEF.clsOptions.Instance.ThermalSetComponentProperties And (Me.DisplayMode <> PropDisplayStyle.SolidWorks)) Then
            For Each ctrl As TextBox In txtCustomProps
                ctrl.Enabled = enable
            Next
        End If
        ' Added property boxes are found by their generated name, "txtCustomProp" plus the
        ' property name. Properties without a box are skipped.
        Dim customProps As List(Of KeyValuePair(Of Integer, String)) = objDatabase.GetAllCustomProperties()
        For Each keyValuePair As KeyValuePair(Of Integer, String) In customProps
            If (Me.SplitContainerVertical.Panel2.Controls.ContainsKey("txtCustomProp" & keyValuePair.Value)) Then
                Me.SplitContainerVertical.Panel2.Controls.Item("txtCustomProp" & keyValuePair.Value).Enabled = enable
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets every field to its empty state and the preview to the no-image picture. It leaves
    ''' objComponent and the backup untouched.
    ''' </summary>
    Public Sub ClearControl()
        txtPackageName.Text = ""
        txtPartNumber.Text = ""
        txtDeviceClass.Text = ""
        txtFilename.Text = ""
        cbConfigs.Items.Clear()
        ' The configuration list always starts with this placeholder item. Other code compares
        ' against it to mean no configuration.
        cbConfigs.Items.Add("(" & clsLanguage.langStr(340) & ")")
        txtRDSeed.Text = ""
        numHeight.Value = 0
        txtXOffset.Text = "0"
        txtYOffset.Text = "0"
        txtZOffset.Text = "0"
        txtRotation.Text = "0"
        ' Shows the default orientation from the options. Stored orientations are 1-based and
        ' combo indices 0-based.
        cbOrientation.SelectedIndex = cwOPTDEF.clsOptions.Instance.Orientation - 1
        DisplayBitmapPreview("", "")
        If cwOPTDEF.clsOptions.Instance.ThermalSetComponentProperties Then
            For Each ctrl As TextBox In txtCustomProps
                ctrl.Text = ""
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Function that check it the package name, part number and a CAD part file 
    ''' are set. If not, an error message displayed and the save component popup 
    ''' is not closed.
    ''' </summary>
    Public Function ValidateComponentDetails() As Boolean
        ' Checks run in order and stop at the first failure, so the user sees one warning at a
        ' time.
        If txtPackageName.Text = "" Then
            DevComponents.DotNetBar.MessageBoxEx.Show(clsLanguage.langStr(363), AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If txtPartNumber.Text = "" Then
            DevComponents.DotNetBar.MessageBoxEx.Show(clsLanguage.langStr(364), AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If txtDeviceClass.Text = "" Then
            DevComponents.DotNetBar.MessageBoxEx.Show(clsLanguage.langStr(2160), AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        ' A library build status needs a file. Empty text and the build-new placeholder text both
        ' count as no file.
        If (cboBuildStatus.SelectedIndex = 1 AndAlso (txtFilename.Text = "" Or txtFilename.Text = clsLanguage.langStr(421))) Then
            DevComponents.DotNetBar.MessageBoxEx.Show(clsLanguage.langStr(366), AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If (txtRDSeed.Text = "") Then
            DevComponents.DotNetBar.MessageBoxEx.Show(clsLanguage.langStr(365), AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        ' The prefix must start with a letter (after upper-casing) and be at most two characters.
        ' "r" and "IC" pass; "1R" or "ABC" bring a Yes/No warning with No as default, and Yes
        ' accepts the prefix anyway.
        If Not Regex.IsMatch(txtRDSeed.Text.ToUpper(), "^[A-Z]") Or txtRDSeed.Text.Length() > 2 Then

            Dim msgRD As String = clsLanguage.langStr(1682, txtRDSeed.Text)
            Dim response As DialogResult = DevComponents.DotNetBar.MessageBoxEx.Show(msgRD, AppName, MessageBoxButtons.YesNo,
                                                           MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

            If (response = DialogResult.Yes) Then
                Return True
            Else
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns true if the component properties (tha can be edited by the user)
    ''' are changed than the actual component properties.
    ''' Otherwise, returns false.
    ''' </summary>
    Public Function IsDirty() As Boolean
        ' Compares the controls with the live component, converting displayed numbers back with
        ' ConvFactor. Orientation, build status and configuration are not part of the comparison.
        With objComponent
            If (txtPackageName.Text <> .Name) Or _
            (txtPartNumber.Text <> .PartNumber) Or _
            (txtDeviceClass.Text <> objComponent.DeviceClass) Or _
            (CStr(txtFilename.Tag) <> .CADPath) Or _
            (numHeight.Value <> CType(.Height / ConvFactor, Decimal)) Or _
            (txtRDSeed.Text <> objComponent.RefDesPrefix) Or _
            (CDbl(txtXOffset.Text) * ConvFactor <> .Shape.Xpos) Or _
            (CDbl(txtYOffset.Text) * ConvFactor <> .Shape.Ypos) Or _
            (CDbl(txtRotation.Text) <> .Shape.Rotation) Or _
            (CDbl(txtZOffset.Text) * ConvFactor <> .Shape.Zpos) Then
                Return True
            End If
            ' Type is compared through the combo index: 0 means eComponent, anything else
            ' eMechanicalComponent.
            Select Case cboType.SelectedIndex
                Case 0
                    If (.Type <> cwUDTDEF.clsBaseComponent.ComponentType.eComponent) Then Return True
                Case Else
                    If (.Type <> cwUDTDEF.clsBaseComponent.ComponentType.eMechanicalComponent) Then Return True
            End Select
            Return False
        End With
    End Function

    ''' <summary>
    ''' Works like IsDirty but compares against the backup. It returns False when there is no
    ''' backup: before ShowComponent, after accept, or after a revert in picReject_Click.
    ''' </summary>
    Public Function IsDirtyFlag() As Boolean
        Dim RefDesPrefixDefaultText As String = String.Empty
        If IsNothing(objCopyOfComponent) Then
            Return False
        End If
        With objCopyOfComponent
            If (txtPackageName.Text <> .Name) Or _
            (txtPartNumber.Text <> .PartNumber) Or _
            (txtDeviceClass.Text <> objCopyOfComponent.DeviceClass) Or _
            (CStr(txtFilename.Tag) <> .CADPath) Or _
            (numHeight.Value <> CType(.Height / ConvFactor, Decimal)) Or _
            (CDbl(txtXOffset.Text) * ConvFactor <> .Shape.Xpos) Or _
            (CDbl(txtYOffset.Text) * ConvFactor <> .Shape.Ypos) Or _
            (CDbl(txtRotation.Text) <> .Shape.Rotation) Or _
             (CDbl(txtZOffset.Text) * ConvFactor <> .Shape.Zpos) Then
                Return True
            End If
            ' The backup may hold an empty prefix while the box shows the prefix ShowInfo derived.
            ' In that case the text counts as changed only if it differs from the same derivation.
            If (txtRDSeed.Text <> objCopyOfComponent.RefDesPrefix) Then
                If (objCopyOfComponent.RefDesPrefix <> String.Empty) Then
                    Return True
                End If
                If .nInstances > 0 Then
                    ' The text from the first digit to the end is removed from the first
                    ' instance's RefDes. "R12" gives "R", "U3A" gives "U", and "12" gives "",
                    ' which becomes "R".
                    Dim strNumber As String = Regex.Match(objCopyOfComponent.Instances(0).RefDes, "[0-9].*").Value
                    RefDesPrefixDefaultText = Replace(objCopyOfComponent.Instances(0).RefDes, strNumber, "")
                    If (RefDesPrefixDefaultText = "") Then RefDesPrefixDefaultText = "R"
                Else
                    RefDesPrefixDefaultText = "R"
                End If
                If (txtRDSeed.Text <> RefDesPrefixDefaultText) Then Return True
            End If
            Select Case cboType.SelectedIndex
                Case 0
                    If (.Type <> cwUDTDEF.clsBaseComponent.ComponentType.eComponent) Then Return True
                Case Else
                    If (.Type <> cwUDTDEF.clsBaseComponent.ComponentType.eMechanicalComponent) Then Return True
            End Select
            Return False
        End With
    End Function

    Public Function ComponentName() As String
        Return txtPackageName.Text
    End Function

    ''' <summary>
    ''' Returns the edited component, or Nothing after picAccept_Click has released it.
    ''' </summary>
    Public Function [GetComponent]() As cwUDTDEF.clsComponent
        Return objComponent
    End Function

    ''' <summary>
    ''' Writes every control back into objComponent, then reports the added property values and
    ''' raises Recalculated. When no component is loaded, it first creates one with a shape and one
    ''' extrusion. It runs on each edit while Verify is set, and once on accept.
    ''' </summary>
    Public Sub UpdateComponentObject()
        If (objComponent Is Nothing) Then
            objComponent = New cwUDTDEF.clsComponent()
            objComponent.Shape = New cwUDTDEF.clsBaseGeometry()
            objComponent.Shape.AddExtrusion()
        End If
        objComponent.Name = txtPackageName.Text
        objComponent.PartNumber = txtPartNumber.Text
        ' The part number is copied to every instance, keeping the instances in step with the
        ' component.
        For idx As Integer = 0 To objComponent.nInstances - 1
            objComponent.Instances(idx).PartNumber = txtPartNumber.Text
        Next idx
        ' Empty device class or prefix text leaves the stored value unchanged. A prefix is stored
        ' upper-case.
        If (txtDeviceClass.Text <> "") Then
            objComponent.DeviceClass = txtDeviceClass.Text
        End If
        If Not (txtRDSeed.Text = "") Then
            objComponent.RefDesPrefix = txtRDSeed.Text.ToUpper()
        End If
        ' Index 1 stores a library part with its file and configuration. Any other index switches
        ' the form to build-new, sets the file and configuration texts to the placeholder and
        ' clears the preview.
        Select Case cboBuildStatus.SelectedIndex
            Case 1
                objComponent.Buildstatus = cwUDTDEF.clsBaseComponent.enmBuildStatus.LIBRARY
                ' The placeholder text means no file. Otherwise the path comes from the Tag, which
                ' holds the full value set by UpdatePreviewAndConfigs, not the shortened display
                ' text.
                If (txtFilename.Text = clsLanguage.langStr(421)) Then
                    objComponent.CADPath = ""
                Else
                    objComponent.CADPath = txtFilename.Tag.ToString()
                End If
                ' Both the no-configuration placeholder and the build-new placeholder are stored
                ' as an empty configuration.
                If (cbConfigs.Text = "(" & clsLanguage.langStr(340) & ")" Or cbConfigs.Text = clsLanguage.langStr(421)) Then
                    objComponent.CADConfig = ""
                Else
                    objComponent.CADConfig = cbConfigs.Text
                End If
                DisplayBitmapPreview(objComponent.CADPath, objComponent.CADConfig)
            Case Else
                txtFilename.Text = clsLanguage.langStr(421)
                cbConfigs.Text = clsLanguage.langStr(421)
                DisplayBitmapPreview("", "")
                objComponent.Buildstatus = cwUDTDEF.clsBaseComponent.enmBuildStatus.BUILDNEW
        End Select
        Select Case (cboType.SelectedIndex)
            Case 0
                objComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.eComponent
            Case Else
                objComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.eMechanicalComponent
        End Select
        ' Height is written only while the height box is enabled, into the first extrusion's zMax.
        ' In Metric mode a shown 10 becomes 10 * 0.0254 = 0.254.
        If (Me.numHeight.Enabled) Then
            objComponent.Shape.Extrusions(0).zMax = numHeight.Value * CType(ConvFactor, Decimal)
        End If
        ' Offsets, rotation and orientation are written only in Library mode, and only from text
        ' that IsNumeric accepts. Any other text keeps the previous value. Offsets are stored
        ' multiplied by ConvFactor, the inverse of ShowInfo.
        If (Me.DisplayMode = PropDisplayStyle.Library) Then
            If (IsNumeric(txtXOffset.Text)) Then
                objComponent.Shape.Xpos = CDbl(txtXOffset.Text) * ConvFactor
            End If
            If (IsNumeric(txtYOffset.Text)) Then
                objComponent.Shape.Ypos = CDbl(txtYOffset.Text) * ConvFactor
            End If
            If (IsNumeric(txtZOffset.Text)) Then
                objComponent.Shape.Zpos = CDbl(txtZOffset.Text) * ConvFactor
            End If
            If (IsNumeric(txtRotation.Text)) Then
                objComponent.Shape.Rotation = CDbl(txtRotation.Text)
            End If
            If cbOrientation.SelectedIndex <> -1 Then
                objComponent.Orientation = CByte(cbOrientation.SelectedIndex + 1)
            End If
        End If
        ' Each option-defined box with a non-empty Tag updates the component property of that
        ' name, or adds the property if it is missing.
        If cwOPTDEF.clsOptions.Instance.ThermalSetComponentProperties Then
            For Each ctrl As TextBox In txtCustomProps
                Dim propKey As String = ctrl.Tag.ToString()
                If propKey <> "" Then
                    Dim propFound As Boolean
                    Dim prop = objComponent.GetPropertyByName(propKey, propFound)
                    If (propFound) Then
                        prop.Value = ctrl.Text
                    Else
                        objComponent.AddProperty(propKey, ctrl.Text)
                    End If
                End If
            Next
        End If
        Dim customProps As List(Of KeyValuePair(Of Integer, String)) = objDatabase.GetAllCustomProperties()

        ' For each database property that has a generated text box in Panel2, the box's text goes
        ' to the host through SetNewCustomPropertValueInDatabase, together with the property key
        ' and name.
        If Not IsNothing(customProps) Then
            For Each keyValuePair As KeyValuePair(Of Integer, String) In customProps
                ' Controls.Item returns Nothing for a name it does not hold, so Contains is False
                ' and that property is skipped.
                If (SplitContainerVertical.Panel2.Controls.Contains(SplitContainerVertical.Panel2.Controls.Item("txtCustomProp" & keyValuePair.Value))) Then
                    Dim newPropVal As String = Me.SplitContainerVertical.Panel2.Controls.Item("txtCustomProp" & keyValuePair.Value).Text
                    RaiseEvent SetNewCustomPropertValueInDatabase(newPropVal, keyValuePair.Key, keyValuePair.Value)
                End If
            Next
        End If
        RaiseEvent Recalculated()
    End Sub

#Region "Other Properties Functions"

    ''' <summary>
    ''' Function that set the properties labels of the properties that
    ''' are visible in the component properties panel so that they can
    ''' be populated as columns names in the external component properties grid
    ''' </summary>
    Public Sub GetVisiblePropertiesForColumn(ByRef propertisForColumn As ArrayList)
        ' Appends captions in a fixed order. The optional captions follow the Visible state left
        ' by SetDisplayMode, and the option-defined property labels come last.
        propertisForColumn.Add(lblType.Text)
        propertisForColumn.Add(lblBuildStatus.Text)
        propertisForColumn.Add(lblPath.Text)
        propertisForColumn.Add(lblConfigName.Text)
        propertisForColumn.Add(lblRefDes.Text)
        If lblInstances.Visible Then
            propertisForColumn.Add(lblInstances.Text)
        End If
        If Me.lblOffsets.Visible Then
            propertisForColumn.Add(lblOffsets.Text)
        End If
        If Me.lblRotation.Visible Then
            propertisForColumn.Add(lblRotation.Text)
        End If
        If Me.lblOrientation.Visible Then
            propertisForColumn.Add(lblOrientation.Text)
        End If

        If cwOPTDEF.clsOptions.Instance.ThermalSetComponentProperties And Not IsNothing(lblCustomProps) Then
            For Each ctrl As Label In lblCustomProps
                propertisForColumn.Add(ctrl.Text)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one row for a host-managed property at the bottom of the container. The controls are
    ''' named "lblCustomProp" and "txtCustomProp" plus propName. EnableControl,
    ''' UpdateComponentObject, SetValuesInCustomPropControl and
    ''' DeleteCustomPropertyControlFromRightPanel find them only through those names.
    ''' </summary>
    Public Sub SetCustomPropertyControlsInRightPanel(ByRef propName As String, ByRef propValue As String)
        lblCustomPropName = New Label
        txtCustomPropValue = New TextBox

        ' The container grows by one row first. The new row then goes one row above the new
        ' bottom, where the old bottom was.
        Me.SplitContainerVertical.Height = Me.SplitContainerVertical.Height + GlobalConstants.VERTICALDISTANCE
        lblCustomPropName.Parent = SplitContainerVertical.Panel1
        lblCustomPropName.Name = "lblCustomProp" & propName
        lblCustomPropName.Left = GlobalConstants.LBLLEFTPAD
        txtCustomPropValue.Parent = SplitContainerVertical.Panel2
        txtCustomPropValue.Name = "txtCustomProp" & propName
        txtCustomPropValue.Left = GlobalConstants.TXTLEFTPAD
        lblCustomPropName.Top = SplitContainerVertical.Height - GlobalConstants.VERTICALDISTANCE
        txtCustomPropValue.Top = SplitContainerVertical.Height - GlobalConstants.VERTICALDISTANCE
        lblCustomPropName.Width = Me.SplitContainerVertical.Width - GlobalConstants.HORIZONTALDISTANCE
        lblCustomPropName.Height = GlobalConstants.LBLCTRLHEIGHT
        lblCustomPropName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblCustomPropName.TextAlign = ContentAlignment.MiddleLeft
        lblCustomPropName.Text = propName
        lblCustomPropName.AutoEllipsis = True
        lblCustomPropName.Visible = True
        ' The text box fills Panel2 to the right of the splitter, less HORIZONTALDISTANCE.
        txtCustomPropValue.Width = Me.SplitContainerVertical.Width - Me.SplitContainerVertical.SplitterDistance - GlobalConstants.HORIZONTALDISTANCE
        txtCustomPropValue.Height = GlobalConstants.TXTCTRLHEIGHT
        txtCustomPropValue.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        txtCustomPropValue.Tag = propName
        ' Starts disabled; EnableControl enables it later by name.
        txtCustomPropValue.Enabled = False
        txtCustomPropValue.Text = propValue
        txtCustomPropValue.Visible = True

    End Sub

    ''' <summary>
    ''' Removes the pair by generated name. The container keeps its height until
    ''' ResetVerticalSplitContainerHeight is called.
    ''' </summary>
    Public Sub DeleteCustomPropertyControlFromRightPanel(ByVal propName As String)
        Me.SplitContainerVertical.Panel1.Controls.RemoveByKey("lblCustomProp" & propName)
        Me.SplitContainerVertical.Panel2.Controls.RemoveByKey("txtCustomProp" & propName)
    End Sub

    Public Sub ResetVerticalSplitContainerHeight()
        Me.SplitContainerVertical.Height = verticalSplitActualHeight
    End Sub

    ''' <summary>
    ''' Sets a host-managed value by generated name. A property without a box is ignored.
    ''' </summary>
    Public Sub SetValuesInCustomPropControl(ByVal propName As String, ByVal propVal As String)
        Dim searchedCtrl As String = "txtCustomProp" & propName
        If (Me.SplitContainerVertical.Panel2.Controls.ContainsKey(searchedCtrl)) Then
            Me.SplitContainerVertical.Panel2.Controls(searchedCtrl).Text = propVal
        End If
    End Sub

#End Region

#Region "Enable/Disable Buttons Functions"
    Public Sub EnableEditPropertyButton(ByVal bVal As Boolean)
        btnEditProperty.Enabled = bVal
    End Sub
    Public Sub EnableAddNewCustomPropertyButton(ByVal bVal As Boolean)
        btnAddNewCustomProp.Enabled = bVal
    End Sub
    Public Sub EnableDeleteCustomPropertyButton(ByVal bVal As Boolean)
        btnDeleteCustomProp.Enabled = bVal
    End Sub

#End Region

#Region "Hide custom library specific controls"
    ''' <summary>
    ''' Hides the three custom property buttons and moves accept and reject into the top row, at the
    ''' X positions of the add and delete buttons. The top-left anchor keeps them in place on
    ''' resize.
    ''' </summary>
    Public Sub HideCWLibrarySpecificControls()
        Dim newButtonLoc As New Point()

        btnAddNewCustomProp.Hide()
        btnDeleteCustomProp.Hide()
        btnEditProperty.Hide()

        newButtonLoc = btnAddNewCustomProp.Location
        newButtonLoc.Y = 0
        picAccept.Location = newButtonLoc
        picAccept.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        newButtonLoc = btnDeleteCustomProp.Location
        newButtonLoc.Y = 0
        picReject.Location = newButtonLoc
        picReject.Anchor = AnchorStyles.Top Or AnchorStyles.Left

    End Sub
#End Region


#Region "Form Control (TextBoxes and ComboBoxes) Events"

    ''' <summary>
    ''' With instant changes on, each keystroke writes the whole form back. FieldChanged is raised
    ''' either way.
    ''' </summary>
    Private Sub txtPackageName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPackageName.TextChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub txtPartNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartNumber.TextChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
        RaiseEvent FieldChanged()
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
    End Sub

    ''' <summary>
    ''' Also fires when ShowInfo sets the value; Verify is False at that point, so nothing is
    ''' written back.
    ''' </summary>
    Private Sub numHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHeight.ValueChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
    End Sub

    ''' <summary>
    ''' Turns the file and configuration controls on or off for the chosen build status, then writes
    ''' back. While the form is disabled it returns without doing either.
    ''' </summary>
    Private Sub cboBuildStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBuildStatus.SelectedIndexChanged
        If (Not FormEnabled) Then Exit Sub
        If (cboBuildStatus.SelectedIndex = 0) Then
            txtFilename.Enabled = False
            btnOpenPart.Enabled = False
            ' Resets to the first item, which is the no-configuration placeholder.
            If (cbConfigs.Items.Count > 0) Then
                cbConfigs.SelectedIndex = 0
            End If
            cbConfigs.Enabled = False
        Else
            ' Only CircuitWorks_Default and Library allow picking a file. Other modes keep the
            ' file controls disabled even for a library part.
            Select Case (Me.DisplayMode)
                Case PropDisplayStyle.CircuitWorks_Default, PropDisplayStyle.Library
                    txtFilename.Enabled = True
                    btnOpenPart.Enabled = True
                    cbConfigs.Enabled = True
                Case Else
                    txtFilename.Enabled = False
                    btnOpenPart.Enabled = False
                    cbConfigs.Enabled = False
            End Select
        End If
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
    End Sub

    Private Sub cbConfigs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbConfigs.SelectedIndexChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
    End Sub

    Private Sub txtDeviceClass_TextChanged(sender As Object, e As EventArgs) Handles txtDeviceClass.TextChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
    End Sub

    Private Sub txtRDSeed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRDSeed.TextChanged
        If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
    End Sub

    ''' <summary>
    ''' Accepts ASCII 44 to 57 except 47 (comma, minus, period and the digits 0-9), plus backspace
    ''' (8). Every other key is swallowed.
    ''' </summary>
    Private Sub txtXOffset_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXOffset.KeyPress
        If Asc(e.KeyChar) < 44 Or Asc(e.KeyChar) > 57 Then
            If (Asc(e.KeyChar) <> 8) Then e.Handled = True
            Return
        ElseIf Asc(e.KeyChar) = 47 Then
            e.Handled = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtXOffset_KeyPress.
    ''' </summary>
    Private Sub txtZOffset_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZOffset.KeyPress
        If Asc(e.KeyChar) < 44 Or Asc(e.KeyChar) > 57 Then
            If (Asc(e.KeyChar) <> 8) Then e.Handled = True
            Return
        ElseIf Asc(e.KeyChar) = 47 Then
            e.Handled = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtXOffset_KeyPress.
    ''' </summary>
    Private Sub txtYOffset_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYOffset.KeyPress
        If Asc(e.KeyChar) < 44 Or Asc(e.KeyChar) > 57 Then
            If (Asc(e.KeyChar) <> 8) Then e.Handled = True
            Return
        ElseIf Asc(e.KeyChar) = 47 Then
            e.Handled = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same key filter; the minus sign allows negative angles.
    ''' </summary>
    Private Sub txtRotation_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRotation.KeyPress
        If Asc(e.KeyChar) < 44 Or Asc(e.KeyChar) > 57 Then
            If (Asc(e.KeyChar) <> 8) Then e.Handled = True
            Return
        ElseIf Asc(e.KeyChar) = 47 Then
            e.Handled = True
            Return
        End If
    End Sub

#End Region

#Region "Form picAccept/picReject Events"

    ''' <summary>
    ''' A validation failure leaves the form open and the state unchanged. After OKButton both
    ''' references are cleared, so IsDirtyFlag reports no changes and the change handlers stop
    ''' writing until the next ShowComponent.
    ''' </summary>
    Private Sub picAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.Click
        If Not (ValidateComponentDetails()) Then Exit Sub
        Call UpdateComponentObject()
        RaiseEvent OKButton()
        objComponent = Nothing
        objCopyOfComponent = Nothing
    End Sub

    ''' <summary>
    ''' With unsaved changes and the answer No, the component's fields are restored from the backup
    ''' and the backup is dropped; with Yes, the edits stay. Recalculated and CancelButton are
    ''' raised in every case.
    ''' </summary>
    Private Sub picReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.Click

        If (IsDirtyFlag()) Then
            If (MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No) Then
                objComponent.Name = objCopyOfComponent.Name
                txtPackageName.Text = objCopyOfComponent.Name
                objComponent.PartNumber = objCopyOfComponent.PartNumber
                txtPartNumber.Text = objCopyOfComponent.PartNumber
                objComponent.DeviceClass = objCopyOfComponent.DeviceClass
                txtDeviceClass.Text = objCopyOfComponent.DeviceClass
                objComponent.Type = objCopyOfComponent.Type
                If (objComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.eComponent) Then
                    cboType.SelectedIndex = 0
                ElseIf (objComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.eMechanicalComponent) Then
                    cboType.SelectedIndex = 1
                End If
                objComponent.Height = objCopyOfComponent.Height
                objComponent.Buildstatus = objCopyOfComponent.Buildstatus
                objComponent.CADPath = objCopyOfComponent.CADPath
                objComponent.CADConfig = objCopyOfComponent.CADConfig
                objComponent.RefDesPrefix = objCopyOfComponent.RefDesPrefix
                objComponent.Shape.Xpos = objCopyOfComponent.Shape.Xpos
                objComponent.Shape.Ypos = objCopyOfComponent.Shape.Ypos
                objComponent.Shape.Zpos = objCopyOfComponent.Shape.Zpos
                objComponent.Shape.Rotation = objCopyOfComponent.Shape.Rotation
                objComponent.Orientation = objCopyOfComponent.Orientation
                ' With the backup dropped, later IsDirtyFlag calls return False.
                objCopyOfComponent = Nothing
            End If
        End If
        RaiseEvent Recalculated()
        RaiseEvent CancelButton()
    End Sub

    ''' <summary>
    ''' Hover images apply only while the form is enabled, so the disabled images set by
    ''' EnableControl are kept.
    ''' </summary>
    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        If FormEnabled Then picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)
    End Sub
    Private Sub picAccept_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseLeave
        If FormEnabled Then picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
        If FormEnabled Then picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
        If FormEnabled Then picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
    End Sub

#End Region

#Region "Form Show Info Related Functions"

    ''' <summary>
    ''' Fills every control from the component, and also changes the component. An empty
    ''' RefDesPrefix is replaced by a derived one, and option-defined property values are loaded
    ''' into it. Empty name, part number, prefix and device class boxes are filled from the CAD
    ''' path. The instance lookup uses objComponent, which ShowComponent sets to this same object
    ''' before the call.
    ''' </summary>
    Private Sub ShowInfo(ByRef objEditedComponent As cwUDTDEF.clsComponent)

        Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
            Case cwOPTDEF.clsOptions.SizeUnit_enum.Metric
                lblHeight.Text = clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1015) & ")" 'mm
                lblOffsets.Text = clsLanguage.langStr(814) & " (" & clsLanguage.langStr(1015) & ")" 'mm
                ToolTip1.SetToolTip(lblHeight, clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1015) & ")")
                ConvFactor = 25.4 / 1000.0
            Case Else
                lblHeight.Text = clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1014) & ")" 'in/1000
                lblOffsets.Text = clsLanguage.langStr(814) & " (" & clsLanguage.langStr(1014) & ")" 'in/1000
                ToolTip1.SetToolTip(lblHeight, clsLanguage.langStr(1670) & " (" & clsLanguage.langStr(1014) & ")")
                ConvFactor = 1.0
        End Select

        txtPackageName.Text = objEditedComponent.Name
        txtPartNumber.Text = objEditedComponent.PartNumber
        txtDeviceClass.Text = objEditedComponent.DeviceClass
        Select Case objEditedComponent.Type
            Case cwUDTDEF.clsBaseComponent.ComponentType.eComponent
                cboType.SelectedIndex = 0
            Case Else
                cboType.SelectedIndex = 1
        End Select
        ' NumericUpDown.Value throws if the converted height is outside the box's Minimum and
        ' Maximum; ShowComponent's Try turns that into False.
        numHeight.Value = CType(objEditedComponent.Height / ConvFactor, Decimal)
        ' The height box is disabled first and re-enabled only for a single-extrusion shape in
        ' CircuitWorks_Default or Library mode on an enabled form. This matches the write-back
        ' rule in UpdateComponentObject.
        numHeight.Enabled = False
        If (objEditedComponent.Shape.nExtrusions = 1) AndAlso _
            (Me.DisplayMode = PropDisplayStyle.CircuitWorks_Default Or _
             Me.DisplayMode = PropDisplayStyle.Library) AndAlso Me.FormEnabled Then
            numHeight.Enabled = True
        End If
        txtInstances.Text = CStr(objEditedComponent.nInstances)
        ' Setting the index fires cboBuildStatus_SelectedIndexChanged, which switches the file
        ' controls; Verify is False here, so nothing is written back. For a library part the file
        ' text is set later by UpdatePreviewAndConfigs.
        Select Case objEditedComponent.Buildstatus
            Case cwUDTDEF.clsBaseComponent.enmBuildStatus.BUILDNEW
                cboBuildStatus.SelectedIndex = 0
                txtFilename.Text = clsLanguage.langStr(421) 'Build New Component mode
            Case Else
                cboBuildStatus.SelectedIndex = 1
        End Select

        ' An empty prefix is derived from the first instance's RefDes, as in IsDirtyFlag, and
        ' stored in the component itself. "R" is used when there is no instance or nothing comes
        ' before the first digit.
        If (objEditedComponent.RefDesPrefix = "") Then
            If (objEditedComponent.nInstances > 0) Then
                Dim strNumber As String = Regex.Match(objComponent.Instances(0).RefDes, "[0-9].*").Value
                objEditedComponent.RefDesPrefix = Replace(objComponent.Instances(0).RefDes, strNumber, "")
                If (objEditedComponent.RefDesPrefix = "") Then objEditedComponent.RefDesPrefix = "R"
            Else
                objEditedComponent.RefDesPrefix = "R"
            End If
        End If
        txtRDSeed.Text = objEditedComponent.RefDesPrefix


        ' Offsets are shown divided by ConvFactor; rotation is shown as stored.
        txtXOffset.Text = CStr(objEditedComponent.Shape.Xpos / ConvFactor)
        txtYOffset.Text = CStr(objEditedComponent.Shape.Ypos / ConvFactor)
        txtZOffset.Text = CStr(objEditedComponent.Shape.Zpos / ConvFactor)
        txtRotation.Text = objEditedComponent.Shape.Rotation.ToString
        ' Orientation n selects item n - 1, and an orientation of 0 clears the selection.
        cbOrientation.SelectedIndex = objEditedComponent.Orientation - 1

        ' Fallback values come from the CAD path: the file name without extension and spaces, so
        ' "my part.sldprt" gives "mypart". The prefix is the path's first character, or "N" when
        ' that character is a digit; an empty path gives "" for both.
        Dim strTempFile As String = System.IO.Path.GetFileNameWithoutExtension(objEditedComponent.CADPath)
        strTempFile = strTempFile.Replace(" ", "")
        Dim strTempPrefix As String
        If IsNumeric(Mid(objEditedComponent.CADPath, 1, 1)) Then
            strTempPrefix = "N"
        Else
            strTempPrefix = Mid(objEditedComponent.CADPath, 1, 1)
        End If
        If (txtPackageName.Text = "") Then
            txtPackageName.Text = strTempFile
        End If
        If (txtPartNumber.Text = "") Then txtPartNumber.Text = strTempFile
        If (txtRDSeed.Text = "") Then txtRDSeed.Text = strTempPrefix
        If (txtDeviceClass.Text = "") Then txtDeviceClass.Text = strTempPrefix

        'Show Configurations
        Select Case objEditedComponent.Buildstatus
            Case cwUDTDEF.clsBaseComponent.enmBuildStatus.BUILDNEW

                ' Build-new components have no file, so the configuration list holds only the
                ' placeholder and the preview shows no image.
                UpdatePreviewAndConfigs("", "")
            Case Else

                UpdatePreviewAndConfigs(objEditedComponent.CADPath, objEditedComponent.CADConfig)
        End Select


        ' Option-defined values are first loaded into the component and all boxes cleared. Each
        ' component property then fills every box whose Tag or label matches its name, ignoring
        ' case.
        If cwOPTDEF.clsOptions.Instance.ThermalSetComponentProperties And Not txtCustomProps Is Nothing Then
            GetComponentPropertiesFromCustomProperties(objEditedComponent)
            For Each ctrl As TextBox In txtCustomProps
                ctrl.Text = ""
            Next
            For i As Integer = 0 To objEditedComponent.nProperties - 1
                Dim propName As String = objEditedComponent.Properties(i).Name
                Dim propVal As String = objEditedComponent.Properties(i).Value

                For j As Integer = 0 To txtCustomProps.Length - 1
                    If txtCustomProps(j).Tag.ToString.ToUpper() = propName.ToUpper _
                    Or lblCustomProps(j).Text.ToUpper() = propName.ToUpper Then
                        txtCustomProps(j).Text = propVal
                    End If
                Next
            Next
        End If
        ' Raised last, so the host fills its own property boxes after the standard fields are set.
        RaiseEvent SetCustomPropertiesValuesInRightPanel()
    End Sub

    Private Sub btnOpenPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenPart.Click
        ' Any exception during browsing is caught and shown in a message.
        Try
            ' In this mode the host chooses the file. The event handler fills the document name
            ' and ID through its ByRef arguments, and both must be non-empty for the component to
            ' change.
            If clsOptions.Instance.IsSwXDotWorks Then
                Dim strDocNameOut As String = ""
                Dim strIDOut As String = ""
                RaiseEvent GetComponentFileNameAndDocID(objComponent.FileName(), strDocNameOut, strIDOut)
                If Not String.IsNullOrEmpty(strDocNameOut) And Not String.IsNullOrEmpty(strIDOut) Then
                    objComponent.CADPath = strDocNameOut
                    objComponent.swDocID = strIDOut
                    Me.UpdatePreviewAndConfigs(objComponent.CADPath, "")
                    If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
                End If
            Else
                Dim objOpenFile As New OpenFileDialog

                'set last output folder
                If (clsOptions.Instance.LastLibraryFolder = "") Then
                    ' The first browse starts in the component path. The chosen folder is then
                    ' saved in the options and persisted for the next browse.
                    clsOptions.Instance.LastLibraryFolder = clsOptions.Instance.ComponentPath
                End If
                objOpenFile.Title = clsLanguage.langStr(358)
                ' The filter offers part files and assembly files as two separate choices.
                objOpenFile.Filter = clsLanguage.langStr(359) & " (*.sldprt)|*.sldprt|" & clsLanguage.langStr(360) & " (*.sldasm)|*.sldasm"
                objOpenFile.InitialDirectory = clsOptions.Instance.LastLibraryFolder
                objOpenFile.FileName = ""

                If (objOpenFile.ShowDialog() <> DialogResult.Cancel) Then
                    Me.UpdatePreviewAndConfigs(objOpenFile.FileName, "")
                    clsOptions.Instance.LastLibraryFolder = System.IO.Path.GetDirectoryName(objOpenFile.FileName)
                    clsOptions.Instance.Save()
                    If (Verify And Not objComponent Is Nothing) Then Call UpdateComponentObject()
                End If
                objOpenFile.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a chosen file. It resets the configuration list to its placeholder, stores the file in
    ''' txtFilename.Tag, and fills the configuration list and the preview. objComponent must be set
    ''' when PartFileName is non-empty.
    ''' </summary>
    Private Sub UpdatePreviewAndConfigs(ByVal PartFileName As String, ByVal ConfigName As String)
        Dim StrLibConfig As ArrayList
        cbConfigs.Items.Clear()
        cbConfigs.Items.Add("(" & clsLanguage.langStr(340) & ")")
        ' The Tag keeps the full value that write-back and resizing use; the box text is only a
        ' shortened display.
        txtFilename.Tag = PartFileName
        'Save the document name in the properties dialog
        If cwOPTDEF.clsOptions.Instance.IsSwXDotWorks Then
            'if we have a connection to the swDocumentMgr API
            txtFilename.Tag = System.IO.Path.GetFileName(PartFileName)
        End If
        'show the part preview
        If PartFileName <> "" Then
            ' The path is shortened with an ellipsis to fit the box width.
            txtFilename.Text = CompactString(txtFilename.Tag.ToString, txtFilename.Width, txtFilename.Font, TextFormatFlags.PathEllipsis)
            'get component configuration for the selected part 
            If objComponent.CADPath <> PartFileName Then
                ' A different file makes the cached configuration lists stale, so they are cleared
                ' and CADPath is updated here, before any write-back.
                objComponent.ConfigNames.Clear()
                objComponent.ConfigValues.Clear()
                objComponent.CADPath = PartFileName
            End If
            ' Without cached names, configuration names are read from the file. The names read go
            ' only into the combo, not into ConfigNames.
            If objComponent.ConfigNames.Count = 0 Then
                StrLibConfig = New ArrayList()
                If swDocManger.clsSWDocument.Instance.GetPartConfigNames(PartFileName, StrLibConfig) Then
                    For Each FileConfig As String In StrLibConfig
                        cbConfigs.Items.Add(FileConfig)
                    Next
                End If
            Else
                For Each FileConfig As String In objComponent.ConfigNames
                    cbConfigs.Items.Add(FileConfig)
                Next
            End If
        Else
            txtFilename.Text = clsLanguage.langStr(421)
        End If
        ToolTip1.SetToolTip(txtFilename, PartFileName)
        ' An empty configuration shows the placeholder, which DisplayBitmapPreview turns back into
        ' an empty name.
        If ConfigName = "" Then
            cbConfigs.Text = "(" & clsLanguage.langStr(340) & ")"
        Else
            cbConfigs.Text = ConfigName
        End If
        DisplayBitmapPreview(PartFileName, ConfigName)
    End Sub

    ''' <summary>
    ''' The parameter shadows the objComponent field, so everything here acts on the component
    ''' passed in. Values come from the CAD file's custom properties when the file exists, otherwise
    ''' from the database. Each value lands in the component property named after its option entry,
    ''' updating that property or adding it.
    ''' </summary>
    Private Sub GetComponentPropertiesFromCustomProperties(ByVal objComponent As cwUDTDEF.clsComponent)

        Dim propNames() As String = Nothing
        Dim propCustomPropValues() As String = Nothing
        Dim propTags() As String = Nothing
        Dim propKeys() As String = Nothing
        Dim propDefaultValues() As String = Nothing
        Dim propTypes() As String = Nothing
        Dim objProp As cwUDTDEF.clsProperty = Nothing
        Dim propBool As Boolean = False
        clsOptions.Instance.GetThermalPropertyOptions(False, propNames, propKeys, propTags, propDefaultValues, propTypes)
        ' propTags, propNames and the values read are index-aligned: entry idx pairs tag idx with
        ' name idx.
        If propTags IsNot Nothing Then
            'if the custom property file exist than
            'get the physical property value from the component file
            If IO.File.Exists(objComponent.CADPath) Then
                propCustomPropValues = swDocManger.clsSWDocument.Instance.GetCustomPropertiesAsString(objComponent.CADPath, propTags, "")
                For idx As Integer = 0 To propTags.Count() - 1
                    objProp = objComponent.GetPropertyByName(propNames(idx), propBool)
                    If objProp Is Nothing Then
                        objComponent.AddProperty(propNames(idx), propCustomPropValues(idx))
                    Else
                        objProp.Value = propCustomPropValues(idx)
                    End If
                Next
            Else
                For idx As Integer = 0 To propTags.Count() - 1
                    Dim componentId As Integer = 0
                    Dim strProp As String = ""
                    ' A non-numeric ID leaves the value empty. The database property index is idx
                    ' + 1, so the first option entry is property 1.
                    If (Integer.TryParse(objComponent.ID, componentId)) Then
                        'get the value of the property as saved in database
                        strProp = objDatabase.GetComponentPropertiesValue(componentId, idx + 1)
                    End If
                    Dim propFound As Boolean
                    Dim prop = objComponent.GetPropertyByName(propNames(idx), propFound)
                    If (prop Is Nothing) Then
                        objComponent.AddProperty(propNames(idx), strProp)
                    Else
                        prop.Value = strProp
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Function that set the picturebox control with the 
    ''' generated component preview custom action that
    ''' is saved in the component library bitmap file.
    ''' </summary>
    Private Function DisplayBitmapPreview(ByVal FullPath As String, ByVal ConfigName As String) As Boolean
        ' Returns True only when a preview bitmap was found and shown. An empty path or a missing
        ' preview shows the no-image picture and returns False. An exception also returns False
        ' and leaves the previous image.
        Try
            Dim BmpPartIcon As System.Drawing.Bitmap
            Dim bIconFound As Boolean
            ' The configuration placeholder means the default configuration and is passed on as an
            ' empty name.
            If ConfigName = "(" & clsLanguage.langStr(340) & ")" Then
                ConfigName = ""
            End If
            If FullPath = "" Then
                pbPreview.Image = DirectCast(rm.GetObject("no_image"), System.Drawing.Bitmap)
                Return False

            End If
            BmpPartIcon = swDocManger.clsSWDocument.Instance.GetPreviewBitmap(FullPath, ConfigName, bIconFound)
            If Not bIconFound Then
                pbPreview.Image = DirectCast(rm.GetObject("no_image"), System.Drawing.Bitmap)
                Return False
            Else
                pbPreview.Image = BmpPartIcon
                Return bIconFound
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Re-fits the file name to the new width from the Tag, which keeps the full value, then lays
    ''' out the offset boxes again.
    ''' </summary>
    Private Sub SplitContainerVertical_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainerVertical.Resize
        If txtFilename.Tag IsNot Nothing AndAlso txtFilename.Tag.ToString <> "" Then
            If cwOPTDEF.clsOptions.Instance.IsSwXDotWorks Then
                ' In this mode the Tag holds only a file name, so it is shown whole.
                txtFilename.Text = System.IO.Path.GetFileName(txtFilename.Tag.ToString)
            Else
                txtFilename.Text = CompactString(txtFilename.Tag.ToString, txtFilename.Width, txtFilename.Font, TextFormatFlags.PathEllipsis)
            End If
        End If
        ResizeOffsets()
    End Sub

    ''' <summary>
    ''' Splits the height box's width across three offset boxes with small gaps. A 150-pixel height
    ''' box gives boxWidth 49, Y at left 54 and Z at left 105. Widths of 5 or less are not applied.
    ''' </summary>
    Private Sub ResizeOffsets()
        Try
            If (txtXOffset.Visible) Then
                Dim boxWidth As Integer = numHeight.Width
                boxWidth = CInt(boxWidth / 3.0) - 1
                If boxWidth > 5 Then
                    txtXOffset.Width = boxWidth
                    txtYOffset.Width = boxWidth
                    txtZOffset.Width = boxWidth
                    txtYOffset.Left = txtXOffset.Width + 5
                    txtZOffset.Left = txtXOffset.Width * 2 + 7
                End If
            End If
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' TextRenderer.MeasureText with ModifyString writes the shortened text into the string it is
    ''' given. A fresh copy is passed in and returned, so the caller's string, such as the Tag,
    ''' stays unchanged.
    ''' </summary>
    Private Function CompactString(ByVal MyString As String, ByVal Width As Integer, ByVal Font As Font, ByVal FormatFlags As TextFormatFlags) As String
        Dim NewString As String = String.Copy(MyString)
        TextRenderer.MeasureText(NewString, Font, New System.Drawing.Size(Width, 0), FormatFlags Or TextFormatFlags.ModifyString)
        Return NewString
    End Function

    ''' <summary>
    ''' These three button handlers only forward the click to the host through events.
    ''' </summary>
    Private Sub btnAddNewCustomProp_Click(sender As Object, e As EventArgs) Handles btnAddNewCustomProp.Click
        RaiseEvent AddNewCustomPropertyButton()
    End Sub

    Private Sub btnDeleteCustomProp_Click(sender As Object, e As EventArgs) Handles btnDeleteCustomProp.Click
        RaiseEvent DeleteCustomPropertyButton()
    End Sub

    Private Sub btnEditProperty_Click(sender As Object, e As EventArgs) Handles btnEditProperty.Click
        RaiseEvent EditPropertiesButton()
    End Sub

#End Region

End Class
