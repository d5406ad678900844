' Edits one hole on the first board of a revision's ECAD data, converting between stored lengths
' and the chosen display units. LoadUDT picks the plated or non-plated hole by index and keeps a
' copy taken at load. It sets which inputs are enabled for the display mode, refreshes labels and
' combos, then fills the controls through ShowInfo while Verify is False, so filling them is not
' taken as an edit. After that, every value or selection change runs VerifyData, which writes all
' inputs back into the hole, raises Recalculated and marks the hole dirty. Reject, or SaveUDT, can
' put the load-time copy back into the board's hole list after a prompt; Accept only clears the
' dirty mark and raises CloseControl.
Imports cwUDTDEF
Imports cwOPTDEF

Public Class ctlHole
    ''' <summary>
    ''' Stays Nothing until LoadUDT runs, and the change handlers skip VerifyData while it is
    ''' Nothing.
    ''' </summary>
    Private objRevision As clsRevision
    ''' <summary>
    ''' The board's own hole object, a reference type because it is compared with Nothing, so
    ''' VerifyData changes the board as soon as a value changes.
    ''' </summary>
    Private objHole As clsHole
    ''' <summary>
    ''' Copy taken at load. Restoring always hands out a further CopyOf, so this snapshot is not
    ''' edited here and can be restored more than once.
    ''' </summary>
    Private objLocalHole As clsHole
    Private rm As New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())

    ''' <summary>
    ''' False while LoadUDT fills the controls, so the change events raised by ShowInfo neither
    ''' write back nor mark the hole dirty. It stays False if LoadUDT throws.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Set by any input change or numeric-box click after load, and cleared by accept, reject and
    ''' SaveUDT; it decides whether the restore prompt appears.
    ''' </summary>
    Private DirtyFlag As Boolean = False
    ''' <summary>
    ''' Stored length per display unit: shown value = stored / ConvFactor and stored = shown *
    ''' ConvFactor. TranslateForm sets it.
    ''' </summary>
    Private ConvFactor As Double
    Private strUnits As String
    ''' <summary>
    ''' Index and list kept from LoadUDT so that reject and SaveUDT put the restored copy back into
    ''' the same slot.
    ''' </summary>
    Private lHoleNoIn As Integer
    Private lPlated As Boolean
    Private AppName As String = "CircuitWorks"
    ''' <summary>
    ''' With DisplayUnits 1, a stored 2.54 shows as 2.54 / 0.0254 = 100, since one thousandth of an
    ''' inch is 0.0254 mm.
    ''' </summary>
    Private Const UnitsThou As Double = 0.0254 '1 inch = 25.4 mm
    Private Const UnitsMM As Double = 1

    ''' <summary>
    ''' Raised after each write-back and on reject; CloseControl is raised on accept and reject,
    ''' UpdateHoleName on every custom name change.
    ''' </summary>
    Public Event Recalculated()
    Public Event CloseControl()
    Public Event UpdateHoleName()

    Public Sub New()
        InitializeComponent()
        ' Runs before any hole is loaded; objRevision is Nothing, so combo events raised while the
        ' combos are filled do nothing.
        TranslateForm()
    End Sub

    ''' <summary>
    ''' Reads the current language and unit option, sets ConvFactor and the unit suffixes, and
    ''' refills the combos, which clears their selections.
    ''' </summary>
    Private Sub TranslateForm()

        Dim astrHoleType(4) As String
        Dim astrHoleOwner(2) As String
        Dim astrFilter(1) As String
        Dim byDisplayUnits As Byte

        cwLanguage.clsLanguage.CurrentLanguage = clsOptions.Instance.CurrentLanguage

        'X,Y,D Info
        byDisplayUnits = clsOptions.Instance.DisplayUnits
        ' Any DisplayUnits value other than 1 falls back to the factor 1, so stored values are
        ' shown unchanged.
        If byDisplayUnits = 1 Then
            strUnits = cwLanguage.clsLanguage.langStr(1015)
            ConvFactor = UnitsThou
        Else
            strUnits = cwLanguage.clsLanguage.langStr(1014)
            ConvFactor = UnitsMM
        End If


        lblHoleX.Text = cwLanguage.clsLanguage.langStr(470) & " (" & strUnits & ")"
        lblHoleY.Text = cwLanguage.clsLanguage.langStr(471) & " (" & strUnits & ")"
        lblDiameter.Text = cwLanguage.clsLanguage.langStr(473) & " (" & strUnits & ")"

        lblAssPart.Text = cwLanguage.clsLanguage.langStr(915)
        lblHoleType.Text = cwLanguage.clsLanguage.langStr(418)
        lblHoleOwner.Text = cwLanguage.clsLanguage.langStr(419)
        lblFilter.Text = cwLanguage.clsLanguage.langStr(420)

        'Combo Box Choices

        astrHoleType(0) = cwLanguage.clsLanguage.langStr(443)
        astrHoleType(1) = cwLanguage.clsLanguage.langStr(444)
        astrHoleType(2) = cwLanguage.clsLanguage.langStr(445)
        astrHoleType(3) = cwLanguage.clsLanguage.langStr(446)
        astrHoleType(4) = cwLanguage.clsLanguage.langStr(447)
        ' Entry order is the index mapping used by ShowInfo and VerifyData; index 4 is the
        ' catch-all that VerifyData saves as OTHER.
        cboHoleType.Items.Clear()
        cboHoleType.Items.AddRange(astrHoleType)

        astrHoleOwner(0) = cwLanguage.clsLanguage.langStr(1030)
        astrHoleOwner(1) = cwLanguage.clsLanguage.langStr(1031)
        astrHoleOwner(2) = cwLanguage.clsLanguage.langStr(439)
        cboHoleOwner.Items.Clear()
        ' Index 0 is ECAD, 1 MCAD and 2 UNOWNED in ShowInfo and VerifyData.
        cboHoleOwner.Items.AddRange(astrHoleOwner)

        astrFilter(0) = cwLanguage.clsLanguage.langStr(423)
        astrFilter(1) = cwLanguage.clsLanguage.langStr(422)
        cboFilter.Items.Clear()
        ' Index 1 means filtered out; any other index means filtered in.
        cboFilter.Items.AddRange(astrFilter)

        lblExtrudeType.Text = cwLanguage.clsLanguage.langStr(1579)
        lblZmin.Text = cwLanguage.clsLanguage.langStr(1522) & " (" & strUnits & ")"
        lblZmax.Text = cwLanguage.clsLanguage.langStr(1523) & " (" & strUnits & ")"
        lblCustomName.Text = cwLanguage.clsLanguage.langStr(2314)

        'Tooltips 

        ToolTip1.SetToolTip(lblHoleX, cwLanguage.clsLanguage.langStr(470) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblHoleY, cwLanguage.clsLanguage.langStr(471) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblDiameter, cwLanguage.clsLanguage.langStr(473) & " (" & strUnits & ")")

        ToolTip1.SetToolTip(lblAssPart, cwLanguage.clsLanguage.langStr(915))
        ToolTip1.SetToolTip(lblHoleType, cwLanguage.clsLanguage.langStr(418))
        ToolTip1.SetToolTip(lblHoleOwner, cwLanguage.clsLanguage.langStr(419))

        ToolTip1.SetToolTip(lblFilter, cwLanguage.clsLanguage.langStr(420))

        ToolTip1.SetToolTip(lblExtrudeType, cwLanguage.clsLanguage.langStr(1579))
        ToolTip1.SetToolTip(lblCustomName, cwLanguage.clsLanguage.langStr(2314))


        ToolTip1.SetToolTip(lblZmin, cwLanguage.clsLanguage.langStr(1522) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblZmax, cwLanguage.clsLanguage.langStr(1523) & " (" & strUnits & ")")


        ' The accept and reject icons have no label, so their tooltip is their only text.
        ToolTip1.SetToolTip(picAccept, cwLanguage.clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, cwLanguage.clsLanguage.langStr(938))

    End Sub

    '---------------------------------------------------------------------------
    ' Routine Name:	  LoadUDT
    ' Description:    attaches a hole of the revision to the control, refreshes
    '
    ' Input:          ByRef objRevisionIn As clsRevision, HoleNoIn, Plated, DisplayMode
    '
    ' Returned:       True/False for success/fail
    ' Notes:          Public
    '----------------------------------------------------------------------------
    Public Function LoadUDT(ByRef objRevisionIn As clsRevision, ByVal HoleNoIn As Integer, ByVal Plated As Boolean,
                            ByVal DisplayMode As Byte) As Boolean
        Try
            Verify = False
            objRevision = objRevisionIn
            lPlated = Plated
            lHoleNoIn = HoleNoIn
            If Plated Then
                ' Only board 0 is used. An index out of range throws, and LoadUDT then returns
                ' False with Verify still False.
                objHole = objRevision.objECAD.Boards(0).PlatedHoles(HoleNoIn)
            Else
                objHole = objRevision.objECAD.Boards(0).NonPlatedHoles(HoleNoIn)
            End If
            ' Snapshot used by reject and SaveUDT to undo the live edits.
            objLocalHole = objHole.CopyOf
            Select Case DisplayMode  'set enable/disable mode

                ' Inputs are locked, and only Reject is shown so the panel can still be closed;
                ' the EDMD notes panels are visible only in this mode.
                Case cwPropsForm.ViewMode.View    'informational only - everything disabled with exceptions
                    numCptX.Enabled = False
                    numCptY.Enabled = False
                    numDiameter.Enabled = False
                    cboHoleType.Enabled = False
                    cboHoleOwner.Enabled = False
                    cboFilter.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = True
                    pnlEDMDLabel.Visible = True
                    pnlEDMDValues.Visible = True

                ' No accept or reject icon is shown, so closing is left to the host.
                Case cwPropsForm.ViewMode.EditInSitu   'search only - everything disabled

                    numCptX.Enabled = False
                    numCptY.Enabled = False
                    numDiameter.Enabled = False
                    cboHoleType.Enabled = False
                    cboHoleOwner.Enabled = False
                    cboFilter.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = False
                    pnlEDMDLabel.Visible = False
                    pnlEDMDValues.Visible = False

                Case Else  '== normal mode

                    numCptX.Enabled = True
                    numCptY.Enabled = True
                    numDiameter.Enabled = True
                    cboHoleType.Enabled = True
                    cboHoleOwner.Enabled = True
                    cboFilter.Enabled = True
                    picAccept.Visible = True
                    picReject.Visible = True
                    pnlEDMDLabel.Visible = False
                    pnlEDMDValues.Visible = False
            End Select
            ' Checked after the mode switch, so a hole that is not one segment keeps its diameter
            ' locked even in normal mode.
            If objHole.Shape.Extrusions(0).nLineSegments <> 1 Then  'not a circle - disable diameter control
                numDiameter.Enabled = False
                lblDiameter.Enabled = False
            Else
                lblDiameter.Enabled = True
            End If
            ' Units, labels, tooltips and combo entries again, because the units option may have
            ' changed since construction; ShowInfo then selects the combo entries.
            TranslateForm()
            ShowInfo()
            ' Set only after ShowInfo, so later changes are real edits.
            Verify = True
            LoadUDT = True
        Catch ex As Exception
            ' The controls may already be partly filled when this path is taken.
            LoadUDT = False
        End Try
    End Function

    ''' <summary>
    ''' Asks the same question as reject and restores the load-time copy only on No; any other
    ''' answer keeps the edited hole. Unlike reject, it raises no events.
    ''' </summary>
    Public Function SaveUDT() As Boolean
        Try
            If DirtyFlag Then
                If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                    objHole = objLocalHole.CopyOf
                    If lPlated Then
                        objRevision.objECAD.Boards(0).PlatedHoles(lHoleNoIn) = objHole  'new Hole
                    Else
                        objRevision.objECAD.Boards(0).NonPlatedHoles(lHoleNoIn) = objHole  'new Hole
                    End If
                End If
            End If
            ' Cleared on every path that does not throw, so a second call does not prompt again.
            DirtyFlag = False
            SaveUDT = True
        Catch ex As Exception
            SaveUDT = False
        End Try
    End Function

    ''' <summary>
    ''' Setting a NumericUpDown Value outside its Minimum and Maximum throws, which makes LoadUDT
    ''' return False.
    ''' </summary>
    Private Sub ShowInfo()
        numCptX.Value = objHole.Xpos / ConvFactor
        numCptY.Value = objHole.Ypos / ConvFactor
        If objHole.Shape.Extrusions(0).nLineSegments = 1 Then
            numDiameter.Value = objHole.Shape.Extrusions(0).LineSegments(0).Diameter / ConvFactor
        Else
            ' Non-circular holes show 0, and VerifyData never writes this 0 back because it checks
            ' the segment count again.
            numDiameter.Value = 0
        End If
        ' An associated instance's RefDes wins over the part name; with neither, a placeholder
        ' text is shown.
        If objHole.AssociatedInstance Is Nothing Then
            If objHole.AssociatedPart = "" Then
                txtAssPart.Text = cwLanguage.clsLanguage.langStr(421)
            Else
                txtAssPart.Text = objHole.AssociatedPart
            End If
        Else
            txtAssPart.Text = objHole.AssociatedInstance.RefDes
        End If

        Select Case objHole.HoleType
            Case clsHole.enmHoleType.MTG_HOLE
                cboHoleType.SelectedIndex = 0
            Case clsHole.enmHoleType.HOLE_TOOL
                cboHoleType.SelectedIndex = 1
            Case clsHole.enmHoleType.TOOL
                cboHoleType.SelectedIndex = 2
            Case clsHole.enmHoleType.VIA
                cboHoleType.SelectedIndex = 3
            ' Any type outside the four listed ones selects index 4, so the next write-back stores
            ' it as OTHER.
            Case Else
                cboHoleType.SelectedIndex = 4
        End Select

        Select Case objHole.HoleOwner
            Case clsHole.enmHoleOwner.ECAD
                cboHoleOwner.SelectedIndex = 0
            Case clsHole.enmHoleOwner.MCAD
                cboHoleOwner.SelectedIndex = 1
            Case Else
                cboHoleOwner.SelectedIndex = 2
        End Select

        If objHole.IsFilteredOut Then
            cboFilter.SelectedIndex = 1
        Else
            cboFilter.SelectedIndex = 0
        End If

        ' With no extrusions, the extrusion type, Z fields and name position keep whatever the
        ' previous hole left.
        If objHole.Shape.nExtrusions > 0 Then
            If objHole.Shape.Extrusions(0).ExtrudeType = clsExtrusion.enmExtrudeType.ACIS Then
                txtExtrudeType.Text = cwLanguage.clsLanguage.langStr(1534)
                txtZmax.Text = (objHole.Shape.Extrusions(0).zMax / ConvFactor).ToString
                txtZmin.Text = (objHole.Shape.Extrusions(0).zMin / ConvFactor).ToString
                txtZmax.Visible = True
                txtZmin.Visible = True
                lblZmax.Visible = True
                lblZmin.Visible = True
                ' Moves the custom name down 60 pixels to make room for the Z rows shown for ACIS
                ' extrusions.
                txtCustomName.Top = 293
                lblCustomName.Top = 296
            Else
                txtExtrudeType.Text = cwLanguage.clsLanguage.langStr(1536)
                txtZmax.Visible = False
                txtZmin.Visible = False
                lblZmax.Visible = False
                lblZmin.Visible = False
                txtZmax.Text = ""
                txtZmin.Text = ""
                txtCustomName.Top = 233
                lblCustomName.Top = 236

            End If
        End If

        ' Notes and status come from the first instance only; with no instances, the previous
        ' hole's texts remain.
        If objHole.Instances IsNot Nothing Then
            txtChangeNote.Text = objHole.Instances(0).EDMDChangeNote
            txtResponseNote.Text = objHole.Instances(0).EDMDResponseNote
            txtStatus.Text = objHole.Instances(0).Status.ToString
        End If

        ' Setting Text fires txtCustomName_TextChanged, which writes the name back and raises
        ' UpdateHoleName, even during load. A hole without a name clears the previous hole's.
        If objHole.customName IsNot Nothing Then
            txtCustomName.Text = objHole.customName
        Else
            txtCustomName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes every input back, not just the one that changed. For example, 100 shown with
    ''' ConvFactor 0.0254 stores 2.54.
    ''' </summary>
    Private Sub VerifyData()
        objHole.Xpos = numCptX.Value * ConvFactor
        objHole.Ypos = numCptY.Value * ConvFactor
        ' Same one-segment test as ShowInfo, so the diameter is written only for holes shown with
        ' a real diameter.
        If objHole.Shape.Extrusions(0).nLineSegments = 1 Then   '== one segment means circle
            objHole.Shape.Extrusions(0).LineSegments(0).Diameter = numDiameter.Value * ConvFactor
        End If

        Select Case cboHoleType.SelectedIndex()
            Case 0
                objHole.HoleType = clsHole.enmHoleType.MTG_HOLE
            Case 1
                objHole.HoleType = clsHole.enmHoleType.HOLE_TOOL
            Case 2
                objHole.HoleType = clsHole.enmHoleType.TOOL
            Case 3
                objHole.HoleType = clsHole.enmHoleType.VIA
            Case Else
                objHole.HoleType = clsHole.enmHoleType.OTHER
        End Select

        Select Case cboHoleOwner.SelectedIndex()
            Case 0
                objHole.HoleOwner = clsHole.enmHoleOwner.ECAD
            Case 1
                objHole.HoleOwner = clsHole.enmHoleOwner.MCAD
            Case Else
                objHole.HoleOwner = clsHole.enmHoleOwner.UNOWNED
        End Select

        ' FilterOut or FilterIn is called on every write-back, even when the filter combo did not
        ' change.
        Select Case cboFilter.SelectedIndex()
            Case 1
                objHole.FilterOut()
            Case Else
                objHole.FilterIn()
        End Select
        ' Raised on every write-back, including changes to X, Y or a combo.
        RaiseEvent Recalculated()
    End Sub

    Private Sub txtCustomName_TextChanged(sender As Object, e As EventArgs) Handles txtCustomName.TextChanged
        ' Guarded only by objHole, not by Verify. Name edits do not set DirtyFlag, so reject
        ' does not prompt for a name-only change.
        If objHole Is Nothing Then
            Return
        End If
        ' Writes the name straight into the hole, so accept has nothing more to store for it.
        If txtCustomName.Text IsNot Nothing Then
            objHole.customName = txtCustomName.Text
        End If
        RaiseEvent UpdateHoleName()
    End Sub

    '***** Event Interfaces to Component

    Private Sub numCptX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCptX.ValueChanged
        ' The write-back needs a loaded revision; the dirty mark only needs Verify.
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the X handler: write back when loaded, then mark dirty.
    ''' </summary>
    Private Sub numCptY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCptY.ValueChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern; VerifyData itself skips the diameter for holes that are not one segment.
    ''' </summary>
    Private Sub numDiameter_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDiameter.ValueChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Combo changes mark the hole dirty here. The numeric boxes mark it dirty in their ValueChanged
    ''' handlers, and when clicked.
    ''' </summary>
    Private Sub cboHoleType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHoleType.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the hole type combo, for the owner mapping.
    ''' </summary>
    Private Sub cboHoleOwner_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboHoleOwner.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern; the filter index is applied through FilterOut or FilterIn.
    ''' </summary>
    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then
            VerifyData()
        End If
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ' List of events

    Private Sub picAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.Click
        ' Edits were already written into the hole by VerifyData, so accepting only clears the
        ' dirty mark.
        DirtyFlag = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' Same restore as SaveUDT: only a No answer puts a fresh copy of the snapshot into the board's
    ''' list and makes it the edited hole.
    ''' </summary>
    Private Sub picReject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.Click
        If DirtyFlag Then
            If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                objHole = objLocalHole.CopyOf
                If lPlated Then
                    objRevision.objECAD.Boards(0).PlatedHoles(lHoleNoIn) = objHole  'new Hole
                Else
                    objRevision.objECAD.Boards(0).NonPlatedHoles(lHoleNoIn) = objHole  'new Hole
                End If
            End If
        End If
        DirtyFlag = False
        ' Raised even when nothing was restored, before CloseControl.
        RaiseEvent Recalculated()
        RaiseEvent CloseControl()
    End Sub

    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        ' Hover image taken from the control's resource file; MouseLeave puts the normal image
        ' back.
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
    ''' A click marks the hole dirty even when the value does not change, but writes nothing back.
    ''' </summary>
    Private Sub numCptX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCptX.Click
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the X click: dirty mark only, once loaded.
    ''' </summary>
    Private Sub numCptY_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCptY.Click
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

    ''' <summary>
    ''' Same as the X click, for the diameter box.
    ''' </summary>
    Private Sub numDiameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDiameter.Click
        If Verify Then
            DirtyFlag = True
        End If
    End Sub

End Class
