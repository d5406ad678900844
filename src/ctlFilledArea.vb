' Edits one filled area of the revision's first board: its name and whether it is filtered out,
' with its layer shown read-only. LoadUDT binds the revision and area index, sets which controls
' can be used from the display mode, fills the fields, and keeps the original name and filter
' state for undo. Only then does it set Verify, so the handlers fired by filling the fields don't
' write back. After that, each edit is written straight into the area by VerifyData, raises
' Recalculated and marks the control dirty. The reject button and SaveUDT share one revert path:
' when dirty they prompt, and on No restore the kept name and filter state.
Imports System.Resources
Imports cwLanguage.clsLanguage

Public Class ctlFilledArea
    Dim objRevision As cwUDTDEF.clsRevision
    Dim objFilledArea As cwUDTDEF.clsFilledArea


    Dim rm As New ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())

    ''' <summary>
    ''' Stays False while LoadUDT sets Text and SelectedIndex, so the change handlers neither write
    ''' to the area nor set isDirty during loading.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Snapshot taken at load time, together with lIsFilteredOut, used only to revert the area when
    ''' the user answers No.
    ''' </summary>
    Dim lFilledAreaName As String
    Dim lIsFilteredOut As Boolean
    Dim lAreaNoIn As Integer
    ''' <summary>
    ''' Set by the change handlers once Verify is True, and cleared by accept, reject and SaveUDT.
    ''' </summary>
    Dim isDirty As Boolean = False
    Dim AppName As String = "CircuitWorks"


    Public Event Recalculated()
    Public Event CloseControl()

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TranslateForm()

    End Sub

    Private Sub TranslateForm()

        cwLanguage.clsLanguage.CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage()
        lblFilledArea.Text = langStr(914) 'Filled Area Name
        lblFilter.Text = langStr(420) 'Filter Status

        '/////// LOAD FILTER CHOICES
        lblLayer.Text = langStr(1501) ' "Layer"
        ' Index 0 means filtered in and index 1 means filtered out; LoadUDT and VerifyData both
        ' rely on this order.
        Dim myResponses(1) As String
        myResponses(0) = langStr(423) 'IncludedAS  "Filtered IN"
        myResponses(1) = langStr(422) 'NOT Included "FilteredOut"
        cboFilter.Items.Clear()
        cboFilter.Items.AddRange(myResponses)


        ToolTip1.SetToolTip(Me.lblFilledArea, langStr(914))
        ToolTip1.SetToolTip(Me.lblFilter, langStr(420))
        ToolTip1.SetToolTip(Me.lblLayer, langStr(1501))
        ToolTip1.SetToolTip(Me.picAccept, langStr(937))
        ToolTip1.SetToolTip(Me.picReject, langStr(938))
    End Sub

    ''' <summary>
    ''' Returns False on any exception, and then Verify stays False, so later edits in the fields
    ''' never reach the area.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision, ByVal AreaNoIn As Integer, _
                            ByVal DisplayMode As Byte) As Boolean

        Try
            Verify = False
            objRevision = objRevisionIn
            lAreaNoIn = AreaNoIn

            ' View leaves only reject visible so the control can still be closed, EditInSitu hides
            ' both buttons, and any other mode is fully editable.
            Select Case DisplayMode        ' 0 = Properties mode, 1 = Item Report Mode, 2 = Display Only
                Case cwPropsForm.ViewMode.View  'Filled Area Report Mode
                    txtAreaName.Enabled = False
                    cboFilter.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = True
                Case cwPropsForm.ViewMode.EditInSitu  'Display Only
                    txtAreaName.Enabled = False
                    cboFilter.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = False
                Case Else
                    txtAreaName.Enabled = True
                    cboFilter.Enabled = True
                    picAccept.Visible = True
                    picReject.Visible = True

            End Select

            '//////   FILLS IN FILLED AREAS
            If objRevision.objECAD.Boards(0).nFilledAreas > 0 Then

                ' When the board has no filled areas the fields are left unchanged, and the load
                ' still reports True.
                objFilledArea = objRevision.objECAD.Boards(0).FilledAreas(AreaNoIn)
                lFilledAreaName = objFilledArea.Name
                lIsFilteredOut = objFilledArea.IsFilteredOut
                txtAreaName.Text = lFilledAreaName
                If objFilledArea.IsFilteredOut = True Then
                    cboFilter.SelectedIndex = 1
                Else
                    cboFilter.SelectedIndex = 0
                End If

                ' The layer comes from the first extrusion's zMinLayer and is shown as its name
                ' followed by a type label in parentheses, with langStr(949) for types that are
                ' neither electrical nor non-electrical.
                Select Case (objRevision.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).type)
                    Case cwUDTDEF.clsLayer.layerType.kElectrical
                        txtLayer.Text = objRevision.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1505) & ")"
                    Case cwUDTDEF.clsLayer.layerType.kNonElectrical
                        txtLayer.Text = objRevision.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(1506) & ")"
                    Case Else
                        txtLayer.Text = objRevision.objECAD.Layers(objFilledArea.Shape.Extrusions(0).zMinLayer).name & " (" & langStr(949) & ")"
                End Select

            End If
            ' Set only after every field is filled, so the loading itself does not count as an
            ' edit.
            Verify = True
            LoadUDT = True
        Catch
            LoadUDT = False
        End Try

    End Function
    ''' <summary>
    ''' Selected index 1 filters the area out; any other index, including -1 when nothing is
    ''' selected, filters it in.
    ''' </summary>
    Private Sub VerifyData()
        If objRevision.objECAD.Boards(0).nFilledAreas > 0 Then
            objFilledArea.Name = txtAreaName.Text
            Select Case cboFilter.SelectedIndex
                Case 1
                    objFilledArea.FilterOut()
                Case Else
                    objFilledArea.FilterIn()
            End Select

            ' Raised after each write, so listeners recalculate on every keystroke or filter
            ' change.
            RaiseEvent Recalculated()
        End If
    End Sub

    Private Sub cboFilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
        ' The area's data changes live while typing, so isDirty records that it now differs from
        ' the load-time snapshot.
        If Verify And (Not objRevision Is Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub


    Private Sub txtAreaName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAreaName.TextChanged
        If Verify And (Not objRevision Is Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub


    ''' <summary>
    ''' The edits are already in the area, so accepting only clears the dirty flag and asks the host
    ''' to close the control.
    ''' </summary>
    Private Sub picAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    Private Sub picReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.Click
        If isDirty = True Then
            ' Answering No restores the load-time name and filter state and raises Recalculated;
            ' any other answer keeps the live edits, and the control closes either way.
            If MessageBox.Show(langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                objRevision.objECAD.Boards(0).FilledAreas(lAreaNoIn).Name = lFilledAreaName
                If lIsFilteredOut = True Then
                    objRevision.objECAD.Boards(0).FilledAreas(lAreaNoIn).FilterOut()
                Else
                    objRevision.objECAD.Boards(0).FilledAreas(lAreaNoIn).FilterIn()
                End If
                RaiseEvent Recalculated()
            End If
        End If
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        ' Hover swaps in the highlighted bitmap from the resource manager, and MouseLeave restores
        ' the plain one.
        picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)

    End Sub

    Private Sub picAccept_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
        picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
        picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
    End Sub
    ''' <summary>
    ''' Ignores its parameters and works on the state kept by LoadUDT; it uses the same prompt as
    ''' reject but raises no CloseControl.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision, ByVal AreaNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        'Confirms or reverts the changes to the filled area
        Try
            If isDirty = False Then Return True

            If isDirty = True Then
                If MessageBox.Show(langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    objRevision.objECAD.Boards(0).FilledAreas(lAreaNoIn).Name = lFilledAreaName
                    If lIsFilteredOut = True Then
                        objRevision.objECAD.Boards(0).FilledAreas(lAreaNoIn).FilterOut()
                    Else
                        objRevision.objECAD.Boards(0).FilledAreas(lAreaNoIn).FilterIn()
                    End If
                    RaiseEvent Recalculated()
                End If
            End If
            isDirty = False
            Return True
        Catch
            ' False only when an exception occurs during the revert; an unchanged control, or a
            ' finished prompt, returns True.
            Return False

        End Try

    End Function
End Class
