' A user control for viewing or editing one layer of a revision's ECAD data: its name, material,
' thickness and type, plus its read-only start and end heights. LoadUDT takes the revision and a
' layer index, keeps a private copy of the layer, and fills the controls in the current display
' units. It then turns on the change handlers. From then on, each edit writes every field straight
' into the live layer and raises Recalculated. The reject button and SaveUDT put the saved copy
' back if the user answers No to the prompt. The accept and reject buttons both raise
' CloseControl.
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports System.Diagnostics

Public Class ctlLayer

    ''' <summary>
    ''' Revision whose layer is edited live. VerifyData, picReject_Click and SaveUDT all write into
    ''' it through layerNo.
    ''' </summary>
    Dim objRevision As cwUDTDEF.clsRevision
    Dim rm As New Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly)

    ''' <summary>
    ''' Copy of the layer taken in LoadUDT before any edit. Edits never touch it, so it stays the
    ''' rollback target for reject and SaveUDT.
    ''' </summary>
    Private objLocalLayer As cwUDTDEF.clsLayer
    ''' <summary>
    ''' Set by the change handlers only while Verify is True. Cleared by accept, reject and SaveUDT.
    ''' </summary>
    Private isDirty As Boolean = False
    Private AppName As String = "CircuitWorks"
    ''' <summary>
    ''' Gate for the change handlers. It stays False while LoadUDT assigns control values, so those
    ''' assignments do not write back or mark the control dirty.
    ''' </summary>
    Private Verify As Boolean = False

    ''' <summary>
    ''' Millimetres per display unit. Stored values are divided by it for display and multiplied by
    ''' it on write-back. For example, a 1.6 mm layer shows as about 62.99 in thou mode, since 1.6 /
    ''' 0.0254 = 62.99.
    ''' </summary>
    Private ConvFactor As Double
    Private Const UnitsThou = 0.0254
    Private Const UnitsMM = 1.0
    Private strUnits As String
    Private layerNo As Integer

    Public Event Recalculated()
    Public Event CloseControl()

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TranslateForm()

    End Sub

    ''' <summary>
    ''' Option DisplayUnits 1 selects thou; any other value selects millimetres. Clearing cboType
    ''' drops its selection, so callers must set SelectedIndex after this runs.
    ''' </summary>
    Private Sub TranslateForm()
        cwLanguage.clsLanguage.CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage

        Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
            Case 1
                strUnits = cwLanguage.clsLanguage.langStr(1015)
                ConvFactor = UnitsThou
            Case Else
                strUnits = cwLanguage.clsLanguage.langStr(1014)
                ConvFactor = UnitsMM
        End Select

        lblName.Text = cwLanguage.clsLanguage.langStr(435)
        lblMaterial.Text = cwLanguage.clsLanguage.langStr(1504)
        lblHeight.Text = cwLanguage.clsLanguage.langStr(406) & " (" & strUnits & ")" ' "Thickness
        lblType.Text = cwLanguage.clsLanguage.langStr(427)
        lblzMin.Text = cwLanguage.clsLanguage.langStr(1522) & " (" & strUnits & ")" 'Start Height"
        lblzMax.Text = cwLanguage.clsLanguage.langStr(1523) & " (" & strUnits & ")" 'End Height"

        ' The order of these entries, 0 to 2, is the index mapping that LoadUDT and VerifyData
        ' both rely on; reordering them swaps layer types.
        Dim strName() As String
        ReDim strName(2)
        strName(0) = cwLanguage.clsLanguage.langStr(949) ' Informational
        strName(1) = cwLanguage.clsLanguage.langStr(1505) ' Included
        strName(2) = cwLanguage.clsLanguage.langStr(1506) ' Excluded
        cboType.Items.Clear()
        cboType.Items.AddRange(strName)

        ' Tooltips.
        ToolTip1.SetToolTip(lblName, cwLanguage.clsLanguage.langStr(435))
        ToolTip1.SetToolTip(lblMaterial, cwLanguage.clsLanguage.langStr(1504))
        ToolTip1.SetToolTip(lblHeight, cwLanguage.clsLanguage.langStr(406) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblType, cwLanguage.clsLanguage.langStr(427))
        ToolTip1.SetToolTip(lblzMin, cwLanguage.clsLanguage.langStr(1522) & " (" & strUnits & ")")
        ToolTip1.SetToolTip(lblzMax, cwLanguage.clsLanguage.langStr(1523) & " (" & strUnits & ")")

        ToolTip1.SetToolTip(picAccept, cwLanguage.clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, cwLanguage.clsLanguage.langStr(938))
    End Sub


    ''' <summary>
    ''' Returns False if any step throws, for example on an invalid layer index. In that case Verify
    ''' stays False and later edits are not written back.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision, ByVal layerNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        Try
            ' Recalculation is only called from Form controls, not from
            ' the UDT assignments.
            Verify = False
            objRevision = objRevisionIn
            layerNo = layerNoIn

            ' View disables all inputs and shows only the reject button. EditInSitu also disables
            ' the inputs but hides both buttons. Any other mode enables editing and shows both.
            Select Case DisplayMode
                Case cwPropsForm.ViewMode.View 'ReadOnly
                    Me.txtName.Enabled = False
                    Me.txtMaterial.Enabled = False
                    Me.numHeight.Enabled = False
                    Me.cboType.Enabled = False
                    Me.picAccept.Visible = False
                    Me.picReject.Visible = True

                Case cwPropsForm.ViewMode.EditInSitu 'NoEdit
                    Me.txtName.Enabled = False
                    Me.txtMaterial.Enabled = False
                    Me.numHeight.Enabled = False
                    Me.cboType.Enabled = False
                    Me.picAccept.Visible = False
                    Me.picReject.Visible = False

                Case Else
                    Me.txtName.Enabled = True
                    Me.txtMaterial.Enabled = True
                    Me.numHeight.Enabled = True
                    Me.cboType.Enabled = True
                    Me.picAccept.Visible = True
                    Me.picReject.Visible = True
            End Select

            ' The snapshot is taken before the controls are filled, so it holds the layer as it
            ' was when loaded.
            objLocalLayer = objRevisionIn.objECAD.Layers(layerNo).CopyOf

            ' Units, labels, tooltips and type entries again, because the units option may have
            ' changed since construction; the type entry is selected below.
            TranslateForm()

            txtName.Text = objLocalLayer.name
            ' An empty material is shown as the placeholder string 421. VerifyData skips the
            ' write-back while the box still shows that text, so the material stays empty.
            If objLocalLayer.material = "" Then
                txtMaterial.Text = cwLanguage.clsLanguage.langStr(421)
            Else
                txtMaterial.Text = objLocalLayer.material
            End If
            numHeight.Value = CType(objLocalLayer.height / ConvFactor, Decimal)

            ' Start and end heights come from the ECAD object rather than the layer copy, and are
            ' converted to display units.
            txtzMin.Text = objRevisionIn.objECAD.LayerZmin(layerNo) / ConvFactor
            txtzMax.Text = objRevisionIn.objECAD.LayerZmax(layerNo) / ConvFactor

            ' Any type other than Included or Excluded is shown as index 0.
            Select Case objLocalLayer.type
                Case cwUDTDEF.clsLayer.layerType.Included
                    cboType.SelectedIndex = 1

                Case cwUDTDEF.clsLayer.layerType.Excluded
                    cboType.SelectedIndex = 2

                Case Else 'cwUDTDEF.clsLayer.layerType.Informational
                    cboType.SelectedIndex = 0

            End Select

            ' Enabled only after every control is filled, so only user edits from here on reach
            ' VerifyData.
            Verify = True

            Return True
        Catch
            Return False
        End Try
    End Function

    ' This is a conditional verification mostly just checking for the 
    ' Board Outline on the way up.  - not verification as it does not 
    ' prevent the input.  There is no code to support "bad" inputs
    ' for data entry.  The UI values being entered are not the return
    ' values except for the Board Shape -- so far.
    Private Sub VerifyData()

        ' Every field is written on each call, whatever control changed, and the writes go into
        ' the live layer rather than objLocalLayer.
        objRevision.objECAD.Layers(layerNo).name = txtName.Text

        ' The material is written back only when the box does not show the text of string 421,
        ' the placeholder for an empty material.
        If txtMaterial.Text <> cwLanguage.clsLanguage.langStr(421) Then 'No Layer
            objRevision.objECAD.Layers(layerNo).material = txtMaterial.Text
        End If

        ' Converts back to millimetres. For example, 63 entered in thou mode stores 63 × 0.0254 =
        ' 1.6002 mm.
        objRevision.objECAD.Layers(layerNo).height = CDbl(numHeight.Value) * ConvFactor

        Select Case cboType.SelectedIndex
            Case 1 ' Included
                objRevision.objECAD.Layers(layerNo).type = cwUDTDEF.clsLayer.layerType.Included

            Case 2 ' Excluded
                objRevision.objECAD.Layers(layerNo).type = cwUDTDEF.clsLayer.layerType.Excluded

            Case Else '0 Informational
                objRevision.objECAD.Layers(layerNo).type = cwUDTDEF.clsLayer.layerType.Informational

        End Select

        ' The end height is read back after the write so the box reflects the new thickness.
        ' Recalculated then lets the owner refresh.
        txtzMax.Text = objRevision.objECAD.LayerZmax(layerNo) / ConvFactor

        RaiseEvent Recalculated()

    End Sub

    Private Sub numHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numHeight.ValueChanged
        ' All four change handlers follow this pattern. They mark the control dirty even when no
        ' revision is loaded, but only write back when one is.
        If Verify And Not objRevision Is Nothing Then
            VerifyData()
        End If
        If Verify Then isDirty = True
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If Verify And Not objRevision Is Nothing Then
            VerifyData()
        End If
        If Verify Then isDirty = True
    End Sub

    Private Sub txtMaterial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaterial.TextChanged
        If Verify And Not objRevision Is Nothing Then
            VerifyData()
        End If
        If Verify Then isDirty = True
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        If Verify And Not objRevision Is Nothing Then
            VerifyData()
        End If
        If Verify Then isDirty = True
    End Sub

    Private Sub picAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.Click
        ' Edits are already in the live layer, so accepting only clears the flag before closing.
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    Private Sub picReject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.Click

        ' When there are changes, an answer of No restores a fresh copy of the snapshot, which
        ' leaves objLocalLayer itself intact. Yes keeps the edits. The control closes in both
        ' cases.
        If isDirty Then
            If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                objRevision.objECAD.Layers(layerNo) = objLocalLayer.CopyOf
                RaiseEvent Recalculated()
            End If
        End If
        isDirty = False
        RaiseEvent CloseControl()

    End Sub

    '*************************************
    '** buttons for confirm/cancel
    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        ' Hover images come from the resPropertiesCtl resources; MouseLeave restores the normal
        ' image.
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
    ''' Allows only characters that Char.IsNumber accepts, plus backspace, so decimal points and
    ''' minus signs are rejected.
    ''' </summary>
    Private Sub txtNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' This will prevent any entry that is not a number or the backspace character.
        If Not (Char.IsNumber(e.KeyChar) Or e.KeyChar = ControlChars.Back) Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Works on objRevision, layerNo and objLocalLayer as stored by LoadUDT; its own arguments are
    ''' not read. It uses the same prompt and rollback as reject but does not raise CloseControl. It
    ''' returns True for either answer and False only if an exception is thrown.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision, ByVal layerNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        Try
            If Not isDirty Then Return True

            If isDirty Then
                If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                    objRevision.objECAD.Layers(layerNo) = objLocalLayer.CopyOf
                    RaiseEvent Recalculated()
                End If
            End If
            isDirty = False

            ' Accepted
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
