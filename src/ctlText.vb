''' <summary>
''' A properties panel for one text note on the first board of a revision, with fields for X, Y,
''' height, text, font and filter state. LoadUDT points the panel at a note, keeps a snapshot of it
''' and fills the fields while change handling is switched off. After that, each edit is written
''' straight into the live note through VerifyData, which raises Recalculated. The reject button and
''' SaveUDT can put the snapshot back, and the accept and reject buttons raise CloseControl.
''' </summary>
Public Class ctlText

#Region "Module Level Variables / Objects"

    ''' <summary>
    ''' The revision being edited. Edits are written into its live note, not into a copy.
    ''' </summary>
    Private objRevision As cwUDTDEF.clsRevision
    ''' <summary>
    ''' Snapshot of the note taken at load time. It is restored when the user declines to keep their
    ''' edits.
    ''' </summary>
    Private objLocalNote As cwUDTDEF.clsNote
    ''' <summary>
    ''' Set by any field change after loading. It is cleared by accept, reject and SaveUDT.
    ''' </summary>
    Private isDirty As Boolean = False
    ''' <summary>
    ''' Supplies the normal and hover images for the accept and reject buttons.
    ''' </summary>
    Private rm As New Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly)
    ''' <summary>
    ''' Gate for the change handlers. It stays False while LoadUDT fills the fields, so filling them
    ''' does not write back into the note or mark the panel dirty.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' Divisor from stored values to displayed values, and the multiplier back again.
    ''' </summary>
    Private ConvFactor As Double

    Private strUnits As String
    Private Const UnitsThou As Double = 0.0254
    Private Const UnitsMM As Double = 1.0

    ''' <summary>
    ''' Index of the note being edited in the first board's Notes collection.
    ''' </summary>
    Private NoteNo As Integer
    Private AppName As String = "CircuitWorks"

#End Region

#Region "Events"

    ' this event fires back to the form to let the
    ' form know that values have changed and the form
    ' needs to do a redraw and recalc
    Public Event Recalculated()
    Public Event CloseControl()

#End Region

#Region "Functions"

    Public Sub New()

        'this call is required for the windows form designer
        InitializeComponent()

        ' Add any initailization after the InitializeComponent() call.
        TranslateForm()

    End Sub

    ''' <summary>
    ''' Sets the language, picks the unit text and factor, labels the fields and fills the filter
    ''' choices. Index 0 of the filter list means filtered in and index 1 means filtered out, as
    ''' LoadUDT and VerifyData expect.
    ''' </summary>
    Private Sub TranslateForm()

        cwLanguage.clsLanguage.CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage

        ' translate from the selected language
        Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
            Case cwOPTDEF.enumDisplayUnits.Thou
                strUnits = cwLanguage.clsLanguage.langStr(1015)
                ' Thou (cwOPTDEF.enumDisplayUnits(1)
                ConvFactor = UnitsThou
            Case Else
                ' mm (cwOPTDEF.enumDisplayUnits(0)
                strUnits = cwLanguage.clsLanguage.langStr(1014)
                ConvFactor = UnitsMM
        End Select

        lblX.Text = cwLanguage.clsLanguage.langStr(470) & " " & "(" & strUnits & ")"
        lblY.Text = cwLanguage.clsLanguage.langStr(471) & " " & "(" & strUnits & ")"
        lblHeight.Text = cwLanguage.clsLanguage.langStr(337) & " " & "(" & strUnits & ")"


        lblText.Text = cwLanguage.clsLanguage.langStr(432)
        lblFont.Text = cwLanguage.clsLanguage.langStr(433)
        lblFilter.Text = cwLanguage.clsLanguage.langStr(420)

        Dim aryFilterStatus(1) As String
        aryFilterStatus(0) = cwLanguage.clsLanguage.langStr(423)
        aryFilterStatus(1) = cwLanguage.clsLanguage.langStr(422)

        cboFilter.Items.Clear()
        cboFilter.Items.AddRange(aryFilterStatus)

        ToolTip1.SetToolTip(lblX, cwLanguage.clsLanguage.langStr(470) & " " & "(" & strUnits & ")")
        ToolTip1.SetToolTip(lblY, cwLanguage.clsLanguage.langStr(471) & " " & "(" & strUnits & ")")
        ToolTip1.SetToolTip(lblHeight, cwLanguage.clsLanguage.langStr(337) & " " & "(" & strUnits & ")")

        ToolTip1.SetToolTip(lblText, cwLanguage.clsLanguage.langStr(432))
        ToolTip1.SetToolTip(lblFont, cwLanguage.clsLanguage.langStr(433))
        ToolTip1.SetToolTip(lblFilter, cwLanguage.clsLanguage.langStr(420))

        ToolTip1.SetToolTip(picAccept, cwLanguage.clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, cwLanguage.clsLanguage.langStr(938))

    End Sub


    ''' <summary>
    ''' Binds the panel to a note and fills the fields. It returns False if anything throws, for
    ''' example a bad NoteNoIn or a value outside a numeric field's range. Verify then stays False
    ''' and the handlers stay inert.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision, ByVal NoteNoIn As Integer, ByVal DisplayMode As Byte) As Boolean

        Try
            Verify = False
            objRevision = objRevisionIn
            NoteNo = NoteNoIn

            ' View mode leaves only reject visible, so the panel can still be closed. EditInSitu
            ' hides both buttons. Every other mode enables editing.
            Select Case DisplayMode
                Case cwPropsForm.ViewMode.View
                    numCptX.Enabled = False
                    numCptY.Enabled = False
                    numHeight.Enabled = False
                    txtText.Enabled = False
                    txtFont.Enabled = False
                    cboFilter.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = True

                Case cwPropsForm.ViewMode.EditInSitu
                    numCptX.Enabled = False
                    numCptY.Enabled = False
                    numHeight.Enabled = False
                    txtText.Enabled = False
                    txtFont.Enabled = False
                    cboFilter.Enabled = False
                    picAccept.Visible = False
                    picReject.Visible = False

                Case Else
                    numCptX.Enabled = True
                    numCptY.Enabled = True
                    numHeight.Enabled = True
                    txtText.Enabled = True
                    txtFont.Enabled = True
                    cboFilter.Enabled = True
                    picAccept.Visible = True
                    picReject.Visible = True

            End Select

            ' The snapshot is taken before any field changes, so it holds the note exactly as it
            ' was when loaded.
            objLocalNote = objRevision.objECAD.Boards(0).Notes(NoteNo).CopyOf


            ' Repeats the unit choice from construction so that the labels and ConvFactor follow
            ' the display option as it stands at load time.
            Select Case cwOPTDEF.clsOptions.Instance.DisplayUnits
                Case cwOPTDEF.enumDisplayUnits.Thou
                    strUnits = cwLanguage.clsLanguage.langStr(1015)
                    ' Thou (cwOPTDEF.enumDisplayUnits(1)
                    ConvFactor = UnitsThou
                Case Else
                    ' mm (cwOPTDEF.enumDisplayUnits(0)
                    strUnits = cwLanguage.clsLanguage.langStr(1014)
                    ConvFactor = UnitsMM
            End Select

            lblX.Text = cwLanguage.clsLanguage.langStr(470) & " " & "(" & strUnits & ")"
            lblY.Text = cwLanguage.clsLanguage.langStr(471) & " " & "(" & strUnits & ")"
            lblHeight.Text = cwLanguage.clsLanguage.langStr(337) & " " & "(" & strUnits & ")"

            ' Stored values are divided for display. With Thou selected, a stored X of 2.54 shows
            ' as 2.54 / 0.0254 = 100.
            numCptX.Value = objRevision.objECAD.Boards(0).Notes(NoteNo).Xpos / ConvFactor
            numCptY.Value = objRevision.objECAD.Boards(0).Notes(NoteNo).Ypos / ConvFactor
            numHeight.Value = objRevision.objECAD.Boards(0).Notes(NoteNo).Height / ConvFactor

            txtText.Text = objRevision.objECAD.Boards(0).Notes(NoteNo).Text

            ' An empty font shows a bracketed placeholder instead of a blank field.
            If objRevision.objECAD.Boards(0).Notes(NoteNo).Font = "" Then
                txtFont.Text = "(" & cwLanguage.clsLanguage.langStr(434) & ")"
            Else
                txtFont.Text = objRevision.objECAD.Boards(0).Notes(NoteNo).Font
            End If

            If objRevision.objECAD.Boards(0).Notes(NoteNo).IsFilteredOut = True Then
                cboFilter.SelectedIndex = 1
            Else
                cboFilter.SelectedIndex = 0
            End If

            ' Turned on only after every field holds the note's values.
            Verify = True

            Return True

        Catch
            Return False
        End Try

    End Function

#End Region

#Region "Control Logic"

#Region "Update/Verify Values"

    ''' <summary>
    ''' Writes every field back into the live note, then raises Recalculated so the form can redraw.
    ''' Each numeric value is multiplied back, so 100 shown in thou becomes 100 * 0.0254 = 2.54.
    ''' </summary>
    Private Sub VerifyData()

        objRevision.objECAD.Boards(0).Notes(NoteNo).Xpos = numCptX.Value * ConvFactor
        objRevision.objECAD.Boards(0).Notes(NoteNo).Ypos = numCptY.Value * ConvFactor
        objRevision.objECAD.Boards(0).Notes(NoteNo).Height = numHeight.Value * ConvFactor
        objRevision.objECAD.Boards(0).Notes(NoteNo).Text = txtText.Text

        ' Index 1 filters the note out. Any other index, including -1 for no selection, filters it
        ' in.
        Select Case cboFilter.SelectedIndex
            Case 1
                objRevision.objECAD.Boards(0).Notes(NoteNo).FilterOut()
            Case Else
                objRevision.objECAD.Boards(0).Notes(NoteNo).FilterIn()
        End Select

        RaiseEvent Recalculated()

    End Sub

#End Region

#Region "CboFilter"
    Private Sub cboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged
        ' Writes the change only when loading is finished and a revision is bound. The panel is
        ' marked dirty whenever Verify is on.
        If Verify = True And Not objRevision Is Nothing Then VerifyData()
        If Verify = True Then isDirty = True
    End Sub
#End Region

#Region "Num X, Y and Height"
    Private Sub numCptX_ValueChanged(sender As Object, e As EventArgs) Handles numCptX.ValueChanged
        ' Same write-then-mark pattern as the filter handler. It also fires for arrow and typed
        ' changes on X.
        If Verify = True And Not objRevision Is Nothing Then VerifyData()
        If Verify = True Then isDirty = True
    End Sub

    Private Sub numCptY_ValueChanged(sender As Object, e As EventArgs) Handles numCptY.ValueChanged
        If Verify = True And Not objRevision Is Nothing Then VerifyData()
        If Verify = True Then isDirty = True
    End Sub

    Private Sub numHeight_ValueChanged(sender As Object, e As EventArgs) Handles numHeight.ValueChanged
        If Verify = True And objRevision IsNot Nothing Then VerifyData()
        If Verify = True Then isDirty = True
    End Sub
#End Region

#Region "txtText"
    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        If Verify = True And Not objRevision Is Nothing Then VerifyData()
        If Verify = True Then isDirty = True
    End Sub

#End Region

#Region "picAccept / picReject"

    Private Sub picAccept_Click(sender As Object, e As EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' Because edits were already written to the live note, rejecting asks whether to keep them.
    ''' Answering No replaces the note with a copy of the load-time snapshot and triggers a redraw.
    ''' Answering Yes leaves the edited note in place. Either way, the panel is closed.
    ''' </summary>
    Private Sub picReject_Click(sender As Object, e As EventArgs) Handles picReject.Click
        If isDirty Then
            If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                ' do not save
                objRevision.objECAD.Boards(0).Notes(NoteNo) = objLocalNote.CopyOf
                RaiseEvent Recalculated()
            End If
        End If
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' Swaps in the hover image. The matching MouseLeave handler swaps the normal image back.
    ''' </summary>
    Private Sub picAccept_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picAccept_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.MouseLeave
        picAccept.Image = CType(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
    End Sub

    Private Sub picReject_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
        picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Called from outside the panel to settle pending edits. When nothing has changed it returns
    ''' True without asking. Otherwise it asks the same keep-changes question as reject and restores
    ''' the snapshot on No. It returns False only if an exception is thrown.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision, ByVal NoteNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
        Try
            ' if not yet dirty then just pass back a true as there is nothing to actually save
            If isDirty = False Then Return True

            If isDirty Then
                If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    ' do not save
                    objRevision.objECAD.Boards(0).Notes(NoteNo) = objLocalNote.CopyOf
                    RaiseEvent Recalculated()
                End If
            End If
            ' Cleared after the prompt so that a second call does not ask again.
            isDirty = False
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
