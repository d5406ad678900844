' A WinForms user control that shows and edits one via on the first board of a revision: its
' position, pad and hole diameters, name, Z limits and their definitions, and its filter state.
' LoadUDT fills the controls from the via, dividing stored millimetre values by ConvFactor, and
' keeps a CopyOf snapshot. Once Verify is set, every change handler calls VerifyData, which writes
' all fields straight back into the via and raises Recalculated, so edits are live. Reject and
' SaveUDT ask the user and, on No, put the snapshot back; Accept and Reject both raise
' CloseControl.
Option Strict Off
Option Explicit On

Imports cwLanguage.clsLanguage
Imports cwOPTDEF
Imports cwUDTDEF

Public Class ctlVia
    Private objRevision As clsRevision
    Private objViaCopy As clsVia
    ''' <summary>
    ''' Set only by user edits made after loading has finished. It is cleared by Accept, Reject and
    ''' SaveUDT, and it decides whether a discard prompt is shown.
    ''' </summary>
    Private isDirty As Boolean = False
    Private AppName As String = "CircuitWorks"
    Private rm As System.Resources.ResourceManager = New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())
    ''' <summary>
    ''' Stays False while LoadUDT sets control values, so the ValueChanged and TextChanged events
    ''' raised by that filling neither write back to the via nor mark the control dirty.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Millimetres per display unit. Values are divided by it for display and multiplied by it when
    ''' stored, e.g. 0.508 mm / 0.0254 = 20 mils.
    ''' </summary>
    Private ConvFactor As Double
    Private strUnits As String
    ''' <summary>
    ''' Index of the via being edited in Boards(0).Vias. VerifyData and the undo paths use it after
    ''' loading.
    ''' </summary>
    Private lViaNoIn As Integer
    ''' <summary>
    ''' Millimetres in one thou (mil).
    ''' </summary>
    Const UnitsThou As Double = 0.0254
    Const UnitsMM As Double = 1.0#

    Public Event Recalculated()
    Public Event CloseControl()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Call TranslateForm()
    End Sub

    Private Sub TranslateForm()
        Dim strChoice() As String

        ' The language must be set before any langStr call below.
        CurrentLanguage = clsOptions.Instance.CurrentLanguage


        ' A DisplayUnits value of 1 selects mils; any other value falls back to millimetres.
        Select Case clsOptions.Instance.DisplayUnits
            Case 1 'mils
                strUnits = langStr(1015)
                ConvFactor = UnitsThou

            Case Else 'mm
                strUnits = langStr(1014)
                ConvFactor = UnitsMM
        End Select

        'true labels
        lblHoleX.Text = langStr(470) & " (" & strUnits & ")"
        lblHoleY.Text = langStr(471) & " (" & strUnits & ")"
        lblDiameter.Text = langStr(1600) & " (" & strUnits & ")"
        lblHoleDiameter.Text = langStr(1601) & " (" & strUnits & ")"
        lblName.Text = langStr(435)
        lblFilter.Text = langStr(420)
        lblZmin.Text = langStr(1522) & " (" & strUnits & ")"
        lblZmax.Text = langStr(1523) & " (" & strUnits & ")"
        lblZminDef.Text = langStr(1520)
        lblZmaxDef.Text = langStr(1521)

        'Dynamic Selection box choices
        ReDim strChoice(1)
        ' Item order matters: index 0 means filtered in and index 1 means filtered out, matching
        ' LoadUDT and VerifyData.
        strChoice(0) = langStr(423) 'Filtered In
        strChoice(1) = langStr(422) 'Filtered Out

        cboFilter.Items.Clear()
        cboFilter.Items.AddRange(strChoice)

        'tool Tips
        ToolTip1.SetToolTip(lblHoleX, langStr(470) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblHoleY, langStr(471) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblDiameter, langStr(1157) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblHoleDiameter, langStr(1158) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblName, langStr(435))
        ToolTip1.SetToolTip(lblZmin, langStr(1522) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblZmax, langStr(1523) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblZminDef, langStr(1520))
        ToolTip1.SetToolTip(lblZmaxDef, langStr(1521))
        ToolTip1.SetToolTip(lblFilter, langStr(420))

        ToolTip1.SetToolTip(picAccept, langStr(937))
        ToolTip1.SetToolTip(picReject, langStr(938))

    End Sub

    ''' <summary>
    ''' Returns False if anything throws. In that case Verify stays False, so later control changes
    ''' are not written back. The via must exist at ViaNoIn when the board has vias.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionIn As clsRevision, ByVal ViaNoIn As Integer, ByVal DisplayMode As Byte) As Boolean

        Try
            Verify = False
            objRevision = objRevisionIn
            lViaNoIn = ViaNoIn

            ' View and EditInSitu show only the reject button; every other mode shows both
            ' buttons.
            Select Case DisplayMode
                Case cwPropsForm.ViewMode.View
                    Me.picAccept.Visible = False
                    Me.picReject.Visible = True
                Case cwPropsForm.ViewMode.EditInSitu
                    Me.picAccept.Visible = False
                    Me.picReject.Visible = True
                Case Else
                    Me.picAccept.Visible = True
                    Me.picReject.Visible = True
            End Select

            ' When the board has no vias, the controls keep whatever they held before, yet Verify
            ' still becomes True at the end.
            If objRevision.objECAD.Boards(0).nVias > 0 Then
                ' Snapshot taken before any live edit, used later to restore the via on rejection.
                objViaCopy = objRevision.objECAD.Boards(0).Vias(ViaNoIn).CopyOf
                numCptX.Value = CDec(objRevision.objECAD.Boards(0).Vias(ViaNoIn).Xpos / ConvFactor)
                numCptY.Value = CDec(objRevision.objECAD.Boards(0).Vias(ViaNoIn).Ypos / ConvFactor)

                ' The hole diameter starts disabled. It is enabled only when a non-solid extrusion
                ' with exactly one line segment is found below.
                lblHoleDiameter.Enabled = False
                numHoleDiameter.Enabled = False

                ' The loop runs to nExtrusions inclusive. The nExtrusions > i test keeps i below the
                ' count, and i < 2 limits it to the first two extrusions.
                For i As Integer = 0 To objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.nExtrusions

                    ' A solid extrusion feeds the pad diameter and any other type feeds the hole
                    ' diameter. For example, with nExtrusions = 2 (solid, then hole), i = 0 sets
                    ' numDiameter, i = 1 sets numHoleDiameter, and i = 2 is skipped.
                    If i < 2 And objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.nExtrusions > i Then
                        Select Case objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).ExtrudeType
                            Case clsExtrusion.enmExtrudeType.solid
                                ' A single diameter exists only for one line segment. Any other
                                ' segment count shows 0 and disables the field so it cannot be
                                ' edited.
                                If objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).nLineSegments = 1 Then
                                    numDiameter.Value = CDec(objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).LineSegments(0).Diameter / ConvFactor)
                                Else
                                    numDiameter.Value = 0
                                End If

                                If objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).nLineSegments <> 1 Then
                                    numDiameter.Enabled = False
                                    lblDiameter.Enabled = False
                                Else
                                    numDiameter.Enabled = True
                                    lblDiameter.Enabled = True
                                End If

                            Case Else
                                If objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).nLineSegments = 1 Then
                                    numHoleDiameter.Value = CDec(objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).LineSegments(0).Diameter / ConvFactor)
                                Else
                                    numHoleDiameter.Value = 0
                                End If

                                If objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(i).nLineSegments <> 1 Then
                                    numHoleDiameter.Enabled = False
                                    lblHoleDiameter.Enabled = False
                                Else
                                    numHoleDiameter.Enabled = True
                                    lblHoleDiameter.Enabled = True
                                End If

                        End Select
                    End If

                Next

                txtName.Text = objRevision.objECAD.Boards(0).Vias(ViaNoIn).Name
                ' Heights come from the first extrusion only and are shown in display units.
                txtZmin.Text = (objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(0).zMin / ConvFactor).ToString
                txtZmax.Text = (objRevision.objECAD.Boards(0).Vias(ViaNoIn).Shape.Extrusions(0).zMax / ConvFactor).ToString

                ' Fills the read-only text that describes how each Z limit was defined.
                Call ShowDefinitionInfo(objRevision.objECAD.Boards(0).Vias(ViaNoIn))

                If objRevision.objECAD.Boards(0).Vias(ViaNoIn).IsFilteredOut Then
                    cboFilter.SelectedIndex = 1
                Else
                    cboFilter.SelectedIndex = 0
                End If

            End If

            ' Set only after every control is filled, so user edits from here on are written back.
            Verify = True
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Each Z limit is described as relative to a datum layer, relative to a layer (with a separate
    ''' message when the offset is zero), or as a fixed height. Layer names are looked up by index
    ''' in objECAD.Layers. Any other definition value leaves the text unchanged. Only the first
    ''' extrusion is read.
    ''' </summary>
    Private Sub ShowDefinitionInfo(ByRef ViaIn As clsVia)

        If Not (ViaIn Is Nothing) Then

            '----- Definition info for Z Max ------

            Select Case ViaIn.Shape.Extrusions(0).zMaxDef
                Case clsExtrusion.enmZdefinition.datumLayer
                    If ViaIn.Shape.Extrusions(0).zMaxOffset = 0 Then
                        txtZmaxDef.Text = langStr(1515, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMaxLayer).name)
                    Else
                        txtZmaxDef.Text = langStr(1516, ViaIn.Shape.Extrusions(0).zMaxOffset.ToString, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMaxLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.layer
                    If ViaIn.Shape.Extrusions(0).zMaxOffset = 0 Then
                        txtZmaxDef.Text = langStr(1517, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMaxLayer).name)
                    Else
                        txtZmaxDef.Text = langStr(1518, ViaIn.Shape.Extrusions(0).zMaxOffset.ToString, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMaxLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.height
                    txtZmaxDef.Text = langStr(1519, ViaIn.Shape.Extrusions(0).zMax)
            End Select


            '----- Definition info for Z Min ------
            Select Case ViaIn.Shape.Extrusions(0).zMinDef
                Case clsExtrusion.enmZdefinition.datumLayer
                    If ViaIn.Shape.Extrusions(0).zMinOffset = 0 Then
                        txtZminDef.Text = langStr(1515, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMinLayer).name)
                    Else
                        txtZminDef.Text = langStr(1516, ViaIn.Shape.Extrusions(0).zMinOffset.ToString, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMinLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.layer
                    If ViaIn.Shape.Extrusions(0).zMinOffset = 0 Then
                        txtZminDef.Text = langStr(1517, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMinLayer).name)
                    Else
                        txtZminDef.Text = langStr(1518, ViaIn.Shape.Extrusions(0).zMinOffset.ToString, objRevision.objECAD.Layers(ViaIn.Shape.Extrusions(0).zMinLayer).name)
                    End If
                Case clsExtrusion.enmZdefinition.height
                    txtZminDef.Text = langStr(1519, ViaIn.Shape.Extrusions(0).zMin)
            End Select

        End If
    End Sub


    ''' <summary>
    ''' Writes every editable field back in one pass, whichever control changed, converting display
    ''' units to millimetres (e.g. 20 mils * 0.0254 = 0.508 mm). The Z text boxes and the definition
    ''' text are not written back.
    ''' </summary>
    Private Sub VerifyData()

        objRevision.objECAD.Boards(0).Vias(lViaNoIn).Name = txtName.Text
        objRevision.objECAD.Boards(0).Vias(lViaNoIn).Xpos = CDbl(numCptX.Value) * ConvFactor
        objRevision.objECAD.Boards(0).Vias(lViaNoIn).Ypos = CDbl(numCptY.Value) * ConvFactor

        ' Uses the same first-two-extrusions mapping as LoadUDT, so pad and hole diameters return
        ' to the extrusions they came from. Extrusions with more than one segment are left
        ' untouched.
        For i As Integer = 0 To objRevision.objECAD.Boards(0).Vias(lViaNoIn).Shape.nExtrusions - 1
            If i < 2 Then
                Select Case objRevision.objECAD.Boards(0).Vias(lViaNoIn).Shape.Extrusions(i).ExtrudeType
                    Case clsExtrusion.enmExtrudeType.solid
                        If objRevision.objECAD.Boards(0).Vias(lViaNoIn).Shape.Extrusions(i).nLineSegments = 1 Then
                            objRevision.objECAD.Boards(0).Vias(lViaNoIn).Shape.Extrusions(i).LineSegments(0).Diameter = CDbl(numDiameter.Value) * ConvFactor
                        End If
                    Case Else
                        If objRevision.objECAD.Boards(0).Vias(lViaNoIn).Shape.Extrusions(i).nLineSegments = 1 Then
                            objRevision.objECAD.Boards(0).Vias(lViaNoIn).Shape.Extrusions(i).LineSegments(0).Diameter = CDbl(numHoleDiameter.Value) * ConvFactor
                        End If
                End Select
            End If
        Next

        ' Only index 1 filters the via out. Index 0, or no selection (-1), filters it in.
        If (cboFilter.SelectedIndex = 1) Then
            objRevision.objECAD.Boards(0).Vias(lViaNoIn).FilterOut()
        Else
            objRevision.objECAD.Boards(0).Vias(lViaNoIn).FilterIn()
        End If


        ' Lets the host react to the via that has just been modified.
        RaiseEvent Recalculated()

    End Sub


    ''' <summary>
    ''' All six change handlers share this pattern: write the fields back and mark dirty only once
    ''' loading has finished and a revision is set.
    ''' </summary>
    Private Sub numCptX_ValueChanged(sender As Object, e As EventArgs) Handles numCptX.ValueChanged
        If Verify And Not objRevision Is Nothing Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub numCptY_ValueChanged(sender As Object, e As EventArgs) Handles numCptY.ValueChanged
        If Verify And Not objRevision Is Nothing Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub numHoleDiameter_ValueChanged(sender As Object, e As EventArgs) Handles numHoleDiameter.ValueChanged
        If Verify And Not objRevision Is Nothing Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub numDiameter_ValueChanged(sender As Object, e As EventArgs) Handles numDiameter.ValueChanged
        If Verify And Not objRevision Is Nothing Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged
        If Verify And Not objRevision Is Nothing Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    ''' <summary>
    ''' Edits are already in the via, so accepting only clears the dirty flag before closing.
    ''' </summary>
    Private Sub picAccept_Click(sender As Object, e As EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' Because edits were applied live, rejecting asks the user. Answering No restores the via from
    ''' the load-time snapshot; Yes keeps the changes. The control closes either way.
    ''' </summary>
    Private Sub picReject_Click(sender As Object, e As EventArgs) Handles picReject.Click
        If isDirty Then
            If MessageBox.Show(langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                ' Replaces the entry in the board's via array with CopyNoSerialise of the snapshot
                ' taken in LoadUDT. Recalculated then tells the host the via changed back.
                objRevision.objECAD.Boards(0).Vias(lViaNoIn) = objViaCopy.CopyNoSerialise
                RaiseEvent Recalculated()
            End If
        End If

        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' The four mouse handlers swap the accept and reject images between their normal and "_over"
    ''' hover bitmaps from the resource manager.
    ''' </summary>
    Private Sub picAccept_MouseEnter(sender As Object, e As EventArgs) Handles picAccept.MouseEnter
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picAccept_MouseLeave(sender As Object, e As EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(sender As Object, e As EventArgs) Handles picReject.MouseEnter
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(sender As Object, e As EventArgs) Handles picReject.MouseLeave
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
    End Sub

    ''' <summary>
    ''' Works on the revision and via index stored by LoadUDT. A clean control returns True at once.
    ''' A dirty one gets the same prompt as Reject, where No restores the snapshot; the flag is
    ''' cleared without raising CloseControl. Any exception returns False.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionIn As clsRevision, ByVal ViaNoIn As Integer, ByVal DisplayMode As Byte) As Boolean

        Try

            If Not isDirty Then

                'Do Nothing
                Return True

            Else
                If isDirty Then
                    If MessageBox.Show(langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                        objRevision.objECAD.Boards(0).Vias(lViaNoIn) = objViaCopy.CopyNoSerialise
                        RaiseEvent Recalculated()
                    End If
                End If

                ' Cleared whatever the answer, so a second SaveUDT call does not prompt again.
                isDirty = False

                Return True

            End If
        Catch
            Return False
        End Try

    End Function
End Class
