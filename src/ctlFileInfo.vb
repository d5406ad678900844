''' <summary>
''' Presents a board file's format, version, name, creation date and source-application details in a
''' properties panel and writes edits back into the loaded revisions object. LoadUDT stores the
''' object, snapshots the version and source-application fields, sets which controls are editable
''' for the display mode, then fills the controls through ShowInfo. Once the Verify flag is set,
''' every change to an editable control copies all fields back through VerifyData, raises
''' Recalculated and sets isDirty. The accept and reject pictures, and SaveUDT, use isDirty to
''' decide whether to ask the user to keep the edits or roll back to the snapshot.
''' </summary>
Public Class ctlFileInfo

#Region "Private Variables"
    ''' <summary>
    ''' The object that is edited; it is assigned in LoadUDT and must be set before any change
    ''' handler or the reject button writes to it.
    ''' </summary>
    Private objRevisions As cwUDTDEF.clsECADRevisions
    ''' <summary>
    ''' Supplies the normal and hover images for the accept and reject pictures.
    ''' </summary>
    Private rm As New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly)
    ''' <summary>
    ''' Stays False while LoadUDT fills the controls, so the change events those assignments raise
    ''' neither write back nor mark the panel dirty.
    ''' </summary>
    Private Verify As Boolean = False
    ''' <summary>
    ''' This field and the three below hold values taken at load time, and the No answer in the
    ''' keep-changes prompt restores them.
    ''' </summary>
    Private lVersion As Integer
    Private lAppVendor As String
    Private lAppName As String
    Private lAppVer As String
    ''' <summary>
    ''' Set only by change handlers that run while Verify is True, and cleared by accept, reject and
    ''' SaveUDT.
    ''' </summary>
    Private isDirty As Boolean = False
    Private AppName As String = "CircuitWorks"
#End Region


#Region "Events"
    ''' <summary>
    ''' Raised after each write-back and when the reject button is clicked, so the host can refresh
    ''' values that depend on these fields.
    ''' </summary>
    Public Event Recalculated()
    ''' <summary>
    ''' Raised by both the accept and reject pictures; closing the panel is left to the host.
    ''' </summary>
    Public Event CloseControl()

#End Region

#Region "constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TranslateForm()

    End Sub
#End Region

#Region "Translate Form"
    ''' <summary>
    ''' Loads the current language from the options singleton before reading any string, so labels
    ''' and tooltips match it.
    ''' </summary>
    Private Sub TranslateForm()

        cwLanguage.clsLanguage.CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage

        lblFileProperties.Text = cwLanguage.clsLanguage.langStr(157) & ":"
        lblFileType.Text = cwLanguage.clsLanguage.langStr(906)
        lblVersion.Text = cwLanguage.clsLanguage.langStr(907)
        lblBoardName.Text = cwLanguage.clsLanguage.langStr(908)
        lblDate.Text = cwLanguage.clsLanguage.langStr(909)
        lblSystem.Text = cwLanguage.clsLanguage.langStr(910)
        lblSysVendor.Text = cwLanguage.clsLanguage.langStr(911)
        lblSysName.Text = cwLanguage.clsLanguage.langStr(912)
        lblSysVer.Text = cwLanguage.clsLanguage.langStr(913)

        ToolTip1.SetToolTip(lblFileProperties, cwLanguage.clsLanguage.langStr(157) & ":")
        ToolTip1.SetToolTip(lblFileType, cwLanguage.clsLanguage.langStr(906))
        ToolTip1.SetToolTip(lblVersion, cwLanguage.clsLanguage.langStr(907))
        ToolTip1.SetToolTip(lblBoardName, cwLanguage.clsLanguage.langStr(908))
        ToolTip1.SetToolTip(lblDate, cwLanguage.clsLanguage.langStr(909))
        ToolTip1.SetToolTip(lblSystem, cwLanguage.clsLanguage.langStr(910))
        ToolTip1.SetToolTip(lblSysVendor, cwLanguage.clsLanguage.langStr(911))
        ToolTip1.SetToolTip(lblSysName, cwLanguage.clsLanguage.langStr(912))
        ToolTip1.SetToolTip(lblSysVer, cwLanguage.clsLanguage.langStr(913))
        ' The accept and reject pictures have tooltips but no label text.
        ToolTip1.SetToolTip(picAccept, cwLanguage.clsLanguage.langStr(937))
        ToolTip1.SetToolTip(picReject, cwLanguage.clsLanguage.langStr(938))

    End Sub
#End Region

#Region "Load UDT"
    ''' <summary>
    ''' Returns False on any exception and True otherwise; DisplayMode controls which fields can be
    ''' edited and which buttons appear.
    ''' </summary>
    Public Function LoadUDT(ByRef objRevisionsIn As cwUDTDEF.clsECADRevisions, ByVal DisplayMode As Byte) As Boolean
        Try
            ' Cleared first so a repeated load does not fire write-backs while ShowInfo overwrites
            ' the controls.
            Verify = False
            objRevisions = objRevisionsIn
            ' These four values are the rollback snapshot; the board name and date are not
            ' included in it.
            lVersion = objRevisions.BoardFileVersion
            lAppVendor = objRevisions.SourceAppVendor
            lAppName = objRevisions.SourceAppName
            lAppVer = objRevisions.SourceAppVersion

            ' A mode that matches no case leaves control states as they were before the call.
            Select Case DisplayMode
                ' View mode locks every field and shows only the reject picture, which then acts
                ' as a close button.
                Case cwPropsForm.ViewMode.View
                    txtFileType.Enabled = False
                    numVersion.Enabled = False
                    txtBoardName.Enabled = False
                    txtDate.Enabled = False
                    txtSysVendor.Enabled = False
                    txtSysName.Enabled = False
                    txtSysVer.Enabled = False

                    picAccept.Visible = False
                    picReject.Visible = True
                ' In-place editing also locks every field and hides both pictures.
                Case cwPropsForm.ViewMode.EditInSitu
                    txtFileType.Enabled = False
                    numVersion.Enabled = False
                    txtBoardName.Enabled = False
                    txtDate.Enabled = False
                    txtSysVendor.Enabled = False
                    txtSysName.Enabled = False
                    txtSysVer.Enabled = False


                    picAccept.Visible = False
                    picReject.Visible = False
                ' Mode value 3 enables every field and shows both pictures.
                Case 3
                    txtFileType.Enabled = True
                    numVersion.Enabled = True
                    txtBoardName.Enabled = True
                    txtDate.Enabled = True
                    txtSysVendor.Enabled = True
                    txtSysName.Enabled = True
                    txtSysVer.Enabled = True

                    picAccept.Visible = True
                    picReject.Visible = True


            End Select

            ' Can throw, for example when BoardFileVersion is outside the NumericUpDown range; the
            ' Catch then returns False with Verify still False, so later edits are not written
            ' back.
            ShowInfo()

            ' Set only after the controls are filled, which arms the change handlers.
            Verify = True
            Return True
        Catch
            Return False
        End Try
    End Function
#End Region

#Region "Show Info"
    Private Sub ShowInfo()

        ' Maps the source format to a display string; the three ODB formats share one label, and
        ' unknown formats get a generic string.
        Select Case objRevisions.SourceFormat
            Case Is = cwUDTDEF.clsECADRevisions.eSourceFormat.NATIVE
                txtFileType.Text = "CircuitWorks"
            Case Is = cwUDTDEF.clsECADRevisions.eSourceFormat.IDF2
                txtFileType.Text = "IDF 2.0 " & cwLanguage.clsLanguage.langStr(414)

            Case Is = cwUDTDEF.clsECADRevisions.eSourceFormat.IDF3
                txtFileType.Text = "IDF 3.0 " & cwLanguage.clsLanguage.langStr(414)

            Case Is = cwUDTDEF.clsECADRevisions.eSourceFormat.IDF4
                txtFileType.Text = "IDF 4.0 " & cwLanguage.clsLanguage.langStr(414)

            Case Is = cwUDTDEF.clsECADRevisions.eSourceFormat.PADS
                txtFileType.Text = "PADS *.asc " & cwLanguage.clsLanguage.langStr(414)

            Case Is = cwUDTDEF.clsECADRevisions.eSourceFormat.ODB2DELIMITED, cwUDTDEF.clsECADRevisions.eSourceFormat.ODB2FIXEDWIDTH, cwUDTDEF.clsECADRevisions.eSourceFormat.ODBPLUSPLUS

                txtFileType.Text = cwLanguage.clsLanguage.langStr(1300) & " " & cwLanguage.clsLanguage.langStr(414)

            Case Else
                txtFileType.Text = cwLanguage.clsLanguage.langStr(415)

        End Select

        ' Fills the controls; the Value and Text assignments raise the change handlers, which take
        ' no action because Verify is False during loading.
        numVersion.Value = objRevisions.BoardFileVersion
        txtBoardName.Text = objRevisions.BoardName
        ' Reads the date from the latest revision's ECAD record, and VerifyData writes it back
        ' there.
        txtDate.Text = objRevisions.latest.objECAD.CreationDate

        txtSysVendor.Text = objRevisions.SourceAppVendor
        txtSysName.Text = objRevisions.SourceAppName
        txtSysVer.Text = objRevisions.SourceAppVersion

    End Sub
#End Region

    ''' <summary>
    ''' Copies every control back to the object on each change rather than only the edited field,
    ''' then tells the host to recalculate.
    ''' </summary>
    Private Sub VerifyData()
        ' Stores the displayed label, such as "IDF 3.0" followed by the translated suffix, not the
        ' source format value.
        objRevisions.FileType = txtFileType.Text
        ' NumericUpDown holds a Decimal, so CInt rounds it to Integer; a value of 2.5 becomes 2
        ' under banker's rounding.
        objRevisions.BoardFileVersion = CInt(numVersion.Value)
        objRevisions.BoardName = txtBoardName.Text
        objRevisions.latest.objECAD.CreationDate = txtDate.Text

        objRevisions.SourceAppVendor = txtSysVendor.Text
        objRevisions.SourceAppName = txtSysName.Text
        objRevisions.SourceAppVersion = txtSysVer.Text

        RaiseEvent Recalculated()
    End Sub

    Private Sub numVersion_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numVersion.ValueChanged
        ' The null check prevents VerifyData from running on an unloaded object; each of the text
        ' handlers below follows the same pattern.
        If Verify And (objRevisions IsNot Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub txtBoardName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBoardName.TextChanged
        If Verify And (objRevisions IsNot Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub txtDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.TextChanged
        If Verify And (objRevisions IsNot Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub txtSysVendor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSysVendor.TextChanged
        If Verify And (objRevisions IsNot Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub txtSysName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSysName.TextChanged
        If Verify And (objRevisions IsNot Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub

    Private Sub txtSysVer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSysVer.TextChanged
        If Verify And (objRevisions IsNot Nothing) Then VerifyData()
        If Verify Then isDirty = True
    End Sub


    ''' <summary>
    ''' Accepting keeps the values already written back and only clears the dirty flag before asking
    ''' the host to close.
    ''' </summary>
    Private Sub picAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.Click
        isDirty = False
        RaiseEvent CloseControl()
    End Sub

    ''' <summary>
    ''' Rejecting a dirty panel asks whether to keep the changes; No restores the version and the
    ''' three source-application fields from the load-time snapshot.
    ''' </summary>
    Private Sub picReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.Click
        If isDirty Then
            If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                objRevisions.BoardFileVersion = lVersion
                objRevisions.SourceAppVendor = lAppVendor
                objRevisions.SourceAppName = lAppName
                objRevisions.SourceAppVersion = lAppVer
            End If
        End If
        ' Raised even when nothing changed, so the host recalculates from whatever values are now
        ' in the object.
        RaiseEvent Recalculated()
        RaiseEvent CloseControl()
        ' Cleared after the events, so a SaveUDT that the host calls while handling CloseControl
        ' still sees the panel as dirty and prompts again.
        isDirty = False
    End Sub

    ''' <summary>
    ''' The hover handlers swap between the "_over" image and the normal image from the resource
    ''' file.
    ''' </summary>
    Private Sub picAccept_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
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

#Region "Save UDT"
    ''' <summary>
    ''' Returns True at once when nothing changed; otherwise it prompts like the reject button but
    ''' rolls back on the passed object, and DisplayMode is not read.
    ''' </summary>
    Public Function SaveUDT(ByRef objRevisionsIn As cwUDTDEF.clsECADRevisions, ByVal DisplayMode As Byte) As Boolean

        Try

            If isDirty = False Then
                Return True
            End If

            ' Answering Yes keeps the values that the change handlers already wrote back.
            If MessageBox.Show(cwLanguage.clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = DialogResult.No Then
                objRevisionsIn.BoardFileVersion = lVersion
                objRevisionsIn.SourceAppVendor = lAppVendor
                objRevisionsIn.SourceAppName = lAppName
                objRevisionsIn.SourceAppVersion = lAppVer
            End If

            ' Clearing the flag means a later accept, reject or save does not ask again for the
            ' same edits.
            isDirty = False
            Return True
        Catch
            Return False
        End Try

    End Function

#End Region
End Class
