' A user control that shows and edits the first board of a revision's ECAD data: its thickness, a
' set of read-only counts, and whether the board comes from an existing part or assembly file.
' LoadObjECAD must run first. It stores the revision, records the board's build status for later
' reverting, and fills the fields through ShowInfo while Verify is False, so that filling them
' does not count as an edit. After that, every edit writes straight into the shared revision
' object and raises Recalculated, and isDirty records that something changed. Accept only clears
' the flag and closes; Reject and SaveObjECAD ask the user and, on No, put back the build status
' captured at load.
Option Strict Off
Option Explicit On
Imports cwUDTDEF
Imports cwDatabase
Imports cwOPTDEF
Imports cwLanguage
Imports System.Resources
Imports System.Reflection
Public Class ctlBoard

    Public Event Recalculated()
    Public Event SendMessage(ByVal MessageText As String, ByVal Type As Byte)
    Public Event CloseControl()

    ''' <summary>
    ''' Set by LoadObjECAD and read by every handler, so any handler that fires before the first
    ''' load would hit a null revision.
    ''' </summary>
    Private objRevision As clsRevision
    Private objLocalBoard As clsBoard
    ''' <summary>
    ''' Set by the edit handlers only when Verify is True; cleared by Accept, by Reject and by
    ''' SaveObjECAD once the user has answered.
    ''' </summary>
    Private isDirty As Boolean = False
    Private lextrudeNo As Integer
    Private AppName As String = "CircuitWorks"
    Private rm As System.Resources.ResourceManager = New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' Gate that stays False while LoadObjECAD fills the controls, so the change events raised by
    ''' that filling neither write data back nor mark the control dirty.
    ''' </summary>
    Dim Verify As Boolean = False
    ''' <summary>
    ''' Ratio between model values and displayed values: shown = stored / ConvFactor, stored = shown
    ''' * ConvFactor. In mils mode a stored 1.6 shows as about 62.99, and a typed 63 stores 1.6002.
    ''' </summary>
    Dim ConvFactor As Double
    Dim strUnits As String
    ''' <summary>
    ''' Build status of board 0 as it was at load; the reject paths restore this value.
    ''' </summary>
    Dim boardBuildStatus As clsBaseComponent.enmBuildStatus = 0
    Private Const UnitsThou As Double = 0.0254 ' Convert mils to cm
    Private Const UnitsMM As Double = 1.0



    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        TranslateForm()
        'Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Runs once from the constructor, before any revision is loaded, so it may only touch options,
    ''' language strings and labels.
    ''' </summary>
    Private Sub TranslateForm()
        clsLanguage.CurrentLanguage = clsOptions.Instance.CurrentLanguage

        Select Case clsOptions.Instance.DisplayUnits
            Case cwOPTDEF.enmDisplayUnits.ENG
                'Unit conversion setup
                strUnits = (clsLanguage.langStr(1015)) 'mils
                ConvFactor = UnitsThou
            Case Else
                strUnits = (clsLanguage.langStr(1014)) 'mm
                ConvFactor = UnitsMM
        End Select
        lblThickness.Text = clsLanguage.langStr(406) + " (" & strUnits & ")"
        lblLayers.Text = clsLanguage.langStr(1502)
        lblCutouts.Text = clsLanguage.langStr(903)
        lblPlatedHoles.Text = clsLanguage.langStr(465)
        lblNonPlatedHoles.Text = clsLanguage.langStr(466)
        lblPads.Text = clsLanguage.langStr(467)
        lblFilledAreas.Text = clsLanguage.langStr(468)
        lblTraces.Text = clsLanguage.langStr(469)

        chkUseExisting.Text = clsLanguage.langStr(904)

        'Show Tooltips
        ToolTip1.SetToolTip(lblThickness, clsLanguage.langStr(406) + " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblLayers, clsLanguage.langStr(1502))
        ToolTip1.SetToolTip(lblCutouts, clsLanguage.langStr(903))
        ToolTip1.SetToolTip(lblPlatedHoles, clsLanguage.langStr(465))
        ToolTip1.SetToolTip(lblNonPlatedHoles, clsLanguage.langStr(466))
        ToolTip1.SetToolTip(lblPads, clsLanguage.langStr(467))
        ToolTip1.SetToolTip(lblFilledAreas, clsLanguage.langStr(468))
        ToolTip1.SetToolTip(lblTraces, clsLanguage.langStr(469))

        ToolTip1.SetToolTip(picAccept, clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, clsLanguage.langStr(938))


    End Sub
    ''' <summary>
    ''' Returns False if any step throws, for example when the revision has no board 0. Verify is
    ''' still set to True on that path, so later edits are handled as usual.
    ''' </summary>
    Public Function LoadObjECAD(ByRef objRevisionIn As cwUDTDEF.clsRevision, _
                                ByVal ExtrudeNoIn As Integer, _
                                ByVal ShowBoardBrowse As Boolean, _
                                ByVal DisplayMode As Byte) As Boolean

        Try
            Verify = False
            objRevision = objRevisionIn
            ' Captured before ShowInfo runs, because ShowInfo and the check-box handler it can
            ' trigger both rewrite Buildstatus.
            boardBuildStatus = objRevision.objECAD.Boards.Item(0).Buildstatus
            lextrudeNo = ExtrudeNoIn

            'Display components based on display mode (0 = Full, 1 = Partial, 2 = Display)

            chkUseExisting.Visible = ShowBoardBrowse
            txtBoardPath.Visible = ShowBoardBrowse
            btnBrowse.Visible = ShowBoardBrowse

            ' View disables every input and shows only the reject button. EditInSitu disables
            ' every input and shows neither button. Any other value enables editing, but the
            ' thickness box only when the board has exactly one layer.
            Select Case DisplayMode
                Case cwPropsForm.ViewMode.View
                    'PARTIAL EDIT
                    numThickness.Enabled = False
                    btnBrowse.Enabled = False
                    chkUseExisting.Enabled = False
                    txtBoardPath.Enabled = False

                    picAccept.Visible = False
                    picReject.Visible = True

                Case cwPropsForm.ViewMode.EditInSitu
                    'DISPLAY ONLY
                    numThickness.Enabled = False
                    btnBrowse.Enabled = False
                    chkUseExisting.Enabled = False
                    txtBoardPath.Enabled = False

                    picAccept.Visible = False
                    picReject.Visible = False

                Case Else
                    'FULL EDIT
                    If objRevisionIn.objECAD.nLayers = 1 Then
                        numThickness.Enabled = True
                    Else
                        numThickness.Enabled = False
                    End If

                    btnBrowse.Enabled = True
                    chkUseExisting.Enabled = True
                    txtBoardPath.Enabled = True

                    picAccept.Visible = True
                    picReject.Visible = True
            End Select


            'Unit conversion setup
            Select Case clsOptions.Instance.DisplayUnits
                Case cwOPTDEF.enmDisplayUnits.ENG
                    'Unit conversion setup
                    strUnits = (clsLanguage.langStr(1015)) 'mils
                    ConvFactor = UnitsThou
                Case Else
                    strUnits = (clsLanguage.langStr(1014)) 'mm
                    ConvFactor = UnitsMM
            End Select
            lblThickness.Text = clsLanguage.langStr(406) + " (" & strUnits & ")"

            ShowInfo()

            Verify = True
            Return True

        Catch
            Verify = True
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Assigning numThickness.Value here raises ValueChanged, but Verify is still False, so
    ''' VerifyData does not write the value back.
    ''' </summary>
    Private Sub ShowInfo()

        ' Thickness is read from extrusion 0: from its Height when its top is Relative, or from
        ' the board's LayerHeight when it spans layers. With any other definition the box keeps
        ' its previous value.
        If objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.Relative Then
            numThickness.Value = objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).Height / ConvFactor
        ElseIf objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.LayerSpan Then
            numThickness.Value = objRevision.objECAD.Boards.Item(0).LayerHeight / ConvFactor
        End If

        txtNoLayers.Text = objRevision.objECAD.nLayers
        ' Every extrusion after the first is counted as a cutout; for example, three extrusions
        ' show 2.
        txtNoCutouts.Text = objRevision.objECAD.Boards.Item(0).Shape.nExtrusions - 1
        txtNoPlated.Text = objRevision.objECAD.Boards.Item(0).nPlatedHoles
        txtNoNonplated.Text = objRevision.objECAD.Boards.Item(0).nNonPlatedHoles
        txtNoPads.Text = objRevision.objECAD.Boards.Item(0).nPads
        txtNoFilledAreas.Text = objRevision.objECAD.Boards.Item(0).nFilledAreas
        txtNoTraces.Text = objRevision.objECAD.Boards.Item(0).nTraces

        ' Setting Checked raises CheckedChanged only when the value actually changes. When it
        ' does, the handler recolours the board, overwrites Buildstatus and CADPath, and raises
        ' Recalculated, even during load.
        If objRevision.objECAD.Boards.Item(0).Buildstatus = clsBaseComponent.enmBuildStatus.exBuilt Then
            objRevision.objECAD.Boards.Item(0).CADPath = ""
            chkUseExisting.Checked = False
        Else
            ' The path box is filled first, so that the handler keeps the stored CADPath.
            txtBoardPath.Text = objRevision.objECAD.Boards.Item(0).CADPath
            chkUseExisting.Checked = True
        End If
        ' Applied in both branches, so after a built board has its path cleared the box shows an
        ' empty path.
        txtBoardPath.Text = objRevision.objECAD.Boards.Item(0).CADPath

    End Sub
    Private Sub numThickness_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numThickness.ValueChanged
        ' Writes back only after loading has finished; before that, the value change comes from
        ' ShowInfo.
        If Verify And objRevision.objECAD IsNot Nothing Then
            VerifyData()
        End If
        If Verify = True Then
            isDirty = True
        End If

    End Sub

    ''' <summary>
    ''' Converts the displayed thickness to model units and stores it where extrusion 0's top is
    ''' defined. For Relative that is zMax; for LayerSpan it is the height of the layer indexed by
    ''' zMaxLayer. Any exception from the write is swallowed, and the check and events below still
    ''' run.
    ''' </summary>
    Private Sub VerifyData()
        Dim BoardThickness As Double

        BoardThickness = (numThickness.Value * ConvFactor)

        Try

            If objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.Relative Then

                objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).zMax = BoardThickness

            ElseIf objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).zMaxDef = clsExtrusion.enmZdefinition.LayerSpan Then

                objRevision.objECAD.Layers.Item(objRevision.objECAD.Boards.Item(0).Shape.Extrusions(0).zMaxLayer).height = BoardThickness
            End If

        Catch

        End Try


        ' A zero board height sends the string-407 message with type 2; any other height sends an
        ' empty message with type 0, which replaces an earlier one.
        If (objRevision.objECAD.Boards.Item(0).Shape.Height = 0) Then
            RaiseEvent SendMessage(clsLanguage.langStr(407), 2)
        Else
            RaiseEvent SendMessage("", 0)
        End If

        RaiseEvent Recalculated()

    End Sub
    Private Sub chkUseExisting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseExisting.CheckedChanged
        Dim red As Byte = 0
        Dim blue As Byte = 0
        Dim green As Byte = 0
        Dim alpha As Byte = 0
        ' Reads the current board colour so that only the alpha changes below: 50 when an existing
        ' file is used, 0 otherwise.
        clsOptions.Instance.GetGeometryColour(True, clsBaseComponent.ComponentType.Board, red, blue, green, alpha)

        If chkUseExisting.Checked = True Then
            txtBoardPath.Enabled = True
            btnBrowse.Enabled = True
            objRevision.objECAD.Boards.Item(0).Buildstatus = clsBaseComponent.enmBuildStatus.IsQueued
            clsOptions.Instance.SetGeometryColour(True, clsBaseComponent.ComponentType.Board, red, blue, green, 50)
        Else
            txtBoardPath.Text = ""
            txtBoardPath.Enabled = False
            btnBrowse.Enabled = False
            objRevision.objECAD.Boards.Item(0).Buildstatus = clsBaseComponent.enmBuildStatus.exBuilt
            clsOptions.Instance.SetGeometryColour(True, clsBaseComponent.ComponentType.Board, red, blue, green, 0)
        End If

        ' Runs in both branches, so unchecking also clears the stored CADPath, because the box was
        ' emptied just above.
        objRevision.objECAD.Boards.Item(0).CADPath = txtBoardPath.Text

        RaiseEvent Recalculated()

        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim FileDialog1 As OpenFileDialog = New OpenFileDialog

        FileDialog1.Title = clsLanguage.langStr(358)
        FileDialog1.Filter = clsLanguage.langStr(359) + " (*.sldprt)" & "|*.sldprt|" + clsLanguage.langStr(360) + " (*.sldasm)" & "|*.sldasm"
        Try

            ' Path and status are stored only when the dialog was not cancelled and returned a
            ' non-empty file name.
            If FileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel And FileDialog1.FileName <> "" Then
                txtBoardPath.Text = FileDialog1.FileName
                objRevision.objECAD.Boards.Item(0).CADPath = txtBoardPath.Text
                objRevision.objECAD.Boards.Item(0).Buildstatus = clsBaseComponent.enmBuildStatus.IsQueued
                RaiseEvent Recalculated()
            End If

            ' Sits outside the condition above, so a cancelled dialog still marks the control
            ' dirty once loading has finished.
            If Verify = True Then
                isDirty = True
            End If
        Catch ex As Exception
        End Try
        FileDialog1.Dispose()

    End Sub
    Private Sub picAccept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' On No, toggling the check box first runs its handler, which restores the colour, enables or
    ''' disables the path controls and rewrites Buildstatus. The next line then sets Buildstatus to
    ''' the value captured at load. The flag is cleared afterwards, which undoes the dirty mark the
    ''' toggle causes.
    ''' </summary>
    Private Sub picReject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picReject.Click

        If isDirty = True Then
            If MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then

                'Reset Board back to original
                If objRevision.objECAD.Boards.Item(0).Buildstatus <> boardBuildStatus Then
                    If chkUseExisting.Checked Then
                        chkUseExisting.Checked = False
                    Else
                        chkUseExisting.Checked = True
                    End If
                End If
                objRevision.objECAD.Boards.Item(0).Buildstatus = boardBuildStatus
            End If
        End If
        isDirty = False

        ' Raised on every close, whether or not anything was reverted, so listeners redraw from
        ' the current state.
        RaiseEvent Recalculated()
        RaiseEvent CloseControl()

    End Sub

    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles picAccept.MouseEnter
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)
    End Sub
    Private Sub picAccept_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles picReject.MouseEnter
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
    End Sub
    Private Sub picReject_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles picReject.MouseLeave
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
    End Sub

    ''' <summary>
    ''' Works on the revision stored by LoadObjECAD. Nothing is asked when no edit was made. On No,
    ''' only the build status is reverted; thickness and path edits already written stay in place.
    ''' Returns False only if something throws.
    ''' </summary>
    Public Function SaveObjECAD(ByRef objRevisionIn As cwUDTDEF.clsRevision, _
                                ByVal ExtrudeNoIn As Integer, _
                                ByVal ShowBoardBrowse As Boolean, _
                                ByVal DisplayMode As Byte) As Boolean

        Try
            ' Nothing changed means nothing to ask.
            If Not isDirty Then
                Return True
            End If

            If MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                'Return Board to original
                objRevision.objECAD.Boards.Item(0).Buildstatus = boardBuildStatus

                RaiseEvent Recalculated()
            End If
            isDirty = False
            Return True

        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Each count box below only marks the control dirty. ShowInfo fills these boxes while Verify
    ''' is False, so loading never sets the flag.
    ''' </summary>
    Private Sub txtNoLayers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoLayers.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtNoCutouts_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoCutouts.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtNoPlated_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoPlated.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtNoNonplated_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoNonplated.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtNoPads_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoPads.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtNoFilledAreas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoFilledAreas.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

    Private Sub txtNoTraces_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoTraces.TextChanged
        If Verify = True Then
            isDirty = True
        End If
    End Sub

End Class
