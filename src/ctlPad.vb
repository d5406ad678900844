' Shows and edits one pad from the first board of a revision: its name, filter state, pad type,
' associated pin ID and test-point flag, plus a read-only layer label. LoadUDT binds the control
' to a pad index, enables or disables inputs for the display mode, keeps a snapshot copy of the
' pad and fills the controls. Only after filling does it set Verify, so from then on each change
' handler writes every field straight back to the live pad and raises Recalculated. The reject
' button and SaveUDT ask, only when something was edited, whether to keep the changes; answering
' No puts a copy of the snapshot back into the board's pad list. The accept and reject buttons
' both raise CloseControl.
Imports System.Resources
Imports cwUDTDEF
Imports cwLanguage
Imports cwOPTDEF

Public Class ctlPad
    Dim objRevision As clsRevision
    Dim objPad As clsPad
    ''' <summary>
    ''' Snapshot taken with CopyOf at load time, before any edit reaches objPad; it is used only to
    ''' restore the pad.
    ''' </summary>
    Dim objLocalPad As clsPad
    ''' <summary>
    ''' Set by any handled change once Verify is on; cleared by accept, reject and SaveUDT.
    ''' </summary>
    Dim isDirty As Boolean = False
    Public Event Recalculated()
    Public Event CloseControl()
    Private AppName As String = "CircuitWorks"
    Private rm As ResourceManager = New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())

    ''' <summary>
    ''' Kept False while LoadUDT assigns control values, because those assignments fire the change
    ''' handlers and would otherwise write back to the pad and mark it dirty. It stays False if
    ''' LoadUDT throws.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Pad index remembered so a restore replaces the same slot in the board's pad list.
    ''' </summary>
    Private lPadNoIn As Integer

    Public Sub New()
        MyBase.New()
        Call Me.InitializeComponent()
        Call Me.TranslateForm()
    End Sub
    Private Sub TranslateForm()
        clsLanguage.CurrentLanguage = clsOptions.Instance.CurrentLanguage
        lblPadName.Text = clsLanguage.langStr(448)
        lblFilter.Text = clsLanguage.langStr(420)
        lblPadType.Text = clsLanguage.langStr(449)
        lblAssPin.Text = clsLanguage.langStr(917)
        chkTestPoint.Text = clsLanguage.langStr(918)

        'Layer information
        lblLayer.Text = clsLanguage.langStr(1501)

        ' Item order is the contract with LoadUDT and VerifyData: index 0 means filtered in, index
        ' 1 filtered out.
        Dim strFilter(1) As String
        strFilter(0) = clsLanguage.langStr(423)
        strFilter(1) = clsLanguage.langStr(422)
        cboFilter.Items.Clear()
        cboFilter.Items.AddRange(strFilter)

        ' Index order must match both Select Case blocks: 0 for any other type, 1 Bondwire, 2
        ' Connector, 3 Pin, 4 Test, 5 Via.
        Dim strPadType(5) As String
        strPadType(0) = clsLanguage.langStr(455)
        strPadType(1) = clsLanguage.langStr(452)
        strPadType(2) = clsLanguage.langStr(453)
        strPadType(3) = clsLanguage.langStr(444)
        strPadType(4) = clsLanguage.langStr(454)
        strPadType(5) = clsLanguage.langStr(446)
        cboPadType.Items.Clear()
        cboPadType.Items.AddRange(strPadType)

        ToolTip1.SetToolTip(lblPadName, clsLanguage.langStr(448))
        ToolTip1.SetToolTip(lblFilter, clsLanguage.langStr(420))
        ToolTip1.SetToolTip(lblPadType, clsLanguage.langStr(449))
        ToolTip1.SetToolTip(lblAssPin, clsLanguage.langStr(917))
        ToolTip1.SetToolTip(chkTestPoint, clsLanguage.langStr(918))

        'Layer information
        ToolTip1.SetToolTip(lblLayer, clsLanguage.langStr(1501))

        ToolTip1.SetToolTip(picAccept, clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, clsLanguage.langStr(938))
    End Sub
    ''' <summary>
    ''' Returns False on any exception and True otherwise. The revision is kept by reference and the
    ''' pad object is edited in place.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionIn As clsRevision, ByVal PadNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        Try
            Verify = False
            objRevision = objRevisionIn
            lPadNoIn = PadNoIn
            ' View disables the inputs and shows only reject, which then just closes. EditInSitu
            ' also hides both buttons. Any other mode makes everything editable.
            Select Case DisplayMode
                Case cwPropsForm.ViewMode.View
                    txtPadName.Enabled = False
                    cboFilter.Enabled = False
                    cboPadType.Enabled = False
                    txtPinID.Enabled = False
                    chkTestPoint.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = True
                Case cwPropsForm.ViewMode.EditInSitu
                    txtPadName.Enabled = False
                    cboFilter.Enabled = False
                    cboPadType.Enabled = False
                    txtPinID.Enabled = False
                    chkTestPoint.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = False
                Case Else
                    txtPadName.Enabled = True
                    cboFilter.Enabled = True
                    cboPadType.Enabled = True
                    txtPinID.Enabled = True
                    chkTestPoint.Enabled = True
                    picAccept.Visible = True
                    picReject.Visible = True
            End Select

            ' With no pads on the board, nothing is filled and objPad and objLocalPad stay unset;
            ' VerifyData makes the same check.
            If objRevision.objECAD.Boards(0).nPads > 0 Then
                objPad = objRevision.objECAD.Boards(0).Pads(PadNoIn)
                objLocalPad = objPad.CopyOf
                txtPadName.Text = objPad.Name
                If objPad.IsFilteredOut Then
                    cboFilter.SelectedIndex = 1
                Else
                    cboFilter.SelectedIndex = 0
                End If
                Select Case objPad.PadType
                    Case clsPad.enmPadType.Bondwire
                        cboPadType.SelectedIndex = 1
                    Case clsPad.enmPadType.Connector
                        cboPadType.SelectedIndex = 2
                    Case clsPad.enmPadType.Pin
                        cboPadType.SelectedIndex = 3
                    Case clsPad.enmPadType.Test
                        cboPadType.SelectedIndex = 4
                    Case clsPad.enmPadType.Via
                        cboPadType.SelectedIndex = 5
                    Case Else
                        cboPadType.SelectedIndex = 0
                End Select
                txtPinID.Text = objPad.AssPinID
                ' The layer shown is the zMinLayer of the pad shape's first extrusion. The layer's
                ' type picks the translated suffix: electrical, non-electrical, or anything else.
                Select Case objRevision.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).type

                    Case clsLayer.layerType.kElectrical
                        txtLayer.Text = objRevision.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).name + " (" + clsLanguage.langStr(1505) + ")"
                    Case clsLayer.layerType.kNonElectrical
                        txtLayer.Text = objRevision.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).name + " (" + clsLanguage.langStr(1506) + ")"
                    Case Else
                        '.... layer for thru hole pads 
                        txtLayer.Text = objRevision.objECAD.Layers(objPad.Shape.Extrusions(0).zMinLayer).name + " (" + clsLanguage.langStr(949) + ")"
                End Select
                chkTestPoint.Checked = objPad.IsTestpoint
            End If
            ' Set only after every control holds the pad's values, so later events come from user
            ' edits.
            Verify = True
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rewrites all fields from the controls whenever any one of them changes, then raises
    ''' Recalculated. Errors are shown in a message box instead of being passed on.
    ''' </summary>
    Private Sub VerifyData()
        Try
            If objRevision.objECAD.Boards(0).nPads > 0 Then
                objPad.Name = txtPadName.Text
                ' Only index 1 filters out; index 0 or -1 (no selection) filters in.
                Select Case cboFilter.SelectedIndex
                    Case 1
                        objPad.FilterOut()
                    Case Else
                        objPad.FilterIn()
                End Select
                ' Example: choosing index 3 sets Pin. Index 0 or -1 gives Unspecified, so a pad
                ' whose type LoadUDT showed as index 0 becomes Unspecified after any edit.
                Select Case cboPadType.SelectedIndex
                    Case 1
                        objPad.PadType = clsPad.enmPadType.Bondwire
                    Case 2
                        objPad.PadType = clsPad.enmPadType.Connector
                    Case 3
                        objPad.PadType = clsPad.enmPadType.Pin
                    Case 4
                        objPad.PadType = clsPad.enmPadType.Test
                    Case 5
                        objPad.PadType = clsPad.enmPadType.Via
                    Case Else
                        objPad.PadType = clsPad.enmPadType.Unspecified
                End Select
                objPad.AssPinID = txtPinID.Text
                objPad.IsTestpoint = chkTestPoint.Checked
                RaiseEvent Recalculated()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        ' All five change handlers share this pattern: the edit is applied to the live pad at
        ' once, not on accept.
        If Verify And objRevision IsNot Nothing Then Call VerifyData()
        If Verify Then isDirty = True
    End Sub
    Private Sub txtPadName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPadName.TextChanged
        If Verify And objRevision IsNot Nothing Then Call VerifyData()
        If Verify Then isDirty = True
    End Sub
    Private Sub cboPadType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPadType.SelectedIndexChanged
        If Verify And objRevision IsNot Nothing Then Call VerifyData()
        If Verify Then isDirty = True
    End Sub
    Private Sub txtPinID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPinID.TextChanged
        If Verify And objRevision IsNot Nothing Then Call VerifyData()
        If Verify Then isDirty = True
    End Sub
    Private Sub chkTestPoint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTestPoint.CheckedChanged
        If Verify And objRevision IsNot Nothing Then Call VerifyData()
        If Verify Then isDirty = True
    End Sub
    ''' <summary>
    ''' Edits are already on the pad, so accepting only clears the dirty flag and closes.
    ''' </summary>
    Private Sub picAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub
    Private Sub picReject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.Click
        If isDirty Then
            ' No discards the edits by putting a fresh copy of the snapshot into the board list.
            ' Copying again leaves objLocalPad untouched for any later restore. Yes, or an
            ' unedited pad, keeps the pad as it is.
            If MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                objRevision.objECAD.Boards(0).Pads(lPadNoIn) = objLocalPad.CopyOf
                RaiseEvent Recalculated()
            End If
        End If
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' The four mouse handlers swap between the normal and hover bitmaps from the resource set
    ''' loaded into rm.
    ''' </summary>
    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picAccept_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
    End Sub

    ''' <summary>
    ''' Ignores its parameters and works on the revision, index and snapshot stored by LoadUDT. It
    ''' returns True when nothing was edited. It uses the same keep-changes prompt as reject but
    ''' does not raise CloseControl.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionIn As clsRevision, ByVal PadNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        Try
            If Not isDirty Then Return True
            If isDirty Then
                If MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    objRevision.objECAD.Boards(0).Pads(lPadNoIn) = objLocalPad.CopyOf
                    RaiseEvent Recalculated()
                End If
            End If
            ' Cleared after either answer, so a second call returns True without asking again.
            isDirty = False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
