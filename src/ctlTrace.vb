' Provides a property panel for one trace on the first board of a revision's ECAD model, editing
' its name and filter state and showing its layer. LoadUDT must run first: it stores the revision
' and trace index, sets controls for the display mode, snapshots the trace and fills the fields.
' After that, each name or filter edit is written straight into the live trace through VerifyData,
' which raises Recalculated and marks the panel dirty. Reject, or SaveUDT, asks a yes/no question
' when dirty, and a No answer writes the snapshot back. Accept and Reject both end by raising
' CloseControl.
Imports cwUDTDEF
Imports cwLanguage
Imports cwOPTDEF

Public Class ctlTrace
      Private objRevision As clsRevision                 'Revision object for user controls
      Private objLocalTrace As clsTrace
      ''' <summary>
      ''' Set by edits made after loading and cleared by accept, reject and save; it decides whether
      ''' the restore prompt appears.
      ''' </summary>
      Private isDirty As Boolean = False
      ''' <summary>
      ''' Caption for the message boxes.
      ''' </summary>
      Private AppName As String = "CircuitWorks"
      ''' <summary>
      ''' Supplies the normal and hover images of the accept and reject buttons.
      ''' </summary>
      Private rm As Resources.ResourceManager = New Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", Reflection.Assembly.GetExecutingAssembly)

      ''' <summary>
      ''' Stays False while LoadUDT fills the controls, so the change events those assignments raise
      ''' neither write to the trace nor mark the panel dirty. If LoadUDT fails, it stays False and
      ''' later edits are ignored.
      ''' </summary>
      Private Verify As Boolean = False
      ''' <summary>
      ''' Index into Boards(0).Traces of the trace being edited, used by VerifyData and by the
      ''' restore steps.
      ''' </summary>
      Private lTraceNoIn As Integer

      ''' <summary>
      ''' Raised whenever the live trace has been changed or restored.
      ''' </summary>
      Public Event Recalculated()
      Public Event CloseControl()

      Public Sub New()
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            TranslateForm()
      End Sub

      Private Sub TranslateForm()
            ' The language is set before any langStr call so every label below comes out in the
            ' chosen language.
            clsLanguage.CurrentLanguage = clsOptions.Instance.CurrentLanguage         'set the current language for managed forms
            lblTraceName.Text = clsLanguage.langStr(459)
            lblFilter.Text = clsLanguage.langStr(420)
        lblLayer.Text = clsLanguage.langStr(1501)

        ' Item order matters: index 0 means filtered in and index 1 filtered out, matching LoadUDT
        ' and VerifyData.
        Dim astrFilter(1) As String
            astrFilter(0) = clsLanguage.langStr(423)
            astrFilter(1) = clsLanguage.langStr(422)
            cboFilter.Items.Clear()
            cboFilter.Items.AddRange(astrFilter)

            ToolTip1.SetToolTip(lblTraceName, clsLanguage.langStr(459))
            ToolTip1.SetToolTip(lblFilter, clsLanguage.langStr(420))
            ToolTip1.SetToolTip(lblLayer, clsLanguage.langStr(1501))
            ToolTip1.SetToolTip(picAccept, clsLanguage.langStr(937))   'Accept
            ToolTip1.SetToolTip(picReject, clsLanguage.langStr(938))   'Reject

      End Sub

      Public Function LoadUDT(ByRef objRevisionIn As clsRevision, ByVal TraceNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
            Try
                  Verify = False
                  objRevision = objRevisionIn
                  lTraceNoIn = TraceNoIn

                  ' View leaves the fields read-only with only Reject shown; EditInSitu is
                  ' read-only with neither button; any other value makes everything editable.
                  Select Case DisplayMode
                        Case cwPropsForm.ViewMode.View 'CommandMode.DisplayMode
                              txtTraceName.Enabled = False
                              cboFilter.Enabled = False
                              picAccept.Visible = False
                              picReject.Visible = True
                        Case cwPropsForm.ViewMode.EditInSitu 'CommandMode.TraceMode
                              txtTraceName.Enabled = False
                              cboFilter.Enabled = False
                              picAccept.Visible = False
                              picReject.Visible = False
                        Case Else ' CommandMode.EditMode
                              txtTraceName.Enabled = True
                              cboFilter.Enabled = True
                              picAccept.Visible = True
                              picReject.Visible = True
                  End Select

                  ' With no traces on the board, the snapshot and fields are not set, yet Verify
                  ' still becomes True below.
                  If objRevision.objECAD.Boards(0).nTraces > 0 Then
                        ' The snapshot is taken before any edit so Reject and SaveUDT can put the
                        ' trace back.
                        objLocalTrace = objRevision.objECAD.Boards(0).Traces(TraceNoIn).CopyOf 'this will be used to restore values in case of exit without save
                        txtTraceName.Text = objRevision.objECAD.Boards(0).Traces(TraceNoIn).Name
                        If objRevision.objECAD.Boards(0).Traces(TraceNoIn).IsFilteredOut Then
                              cboFilter.SelectedIndex = 1
                        Else
                              cboFilter.SelectedIndex = 0
                        End If

                        ' The layer comes from zMinLayer of the trace shape's first extrusion, and
                        ' the suffix follows its type; for example, an electrical layer named Top
                        ' shows as "Top (" plus the electrical text plus ")". Any type other than
                        ' the two listed gets the third text.
                        Select Case objRevision.objECAD.Layers(objRevision.objECAD.Boards(0).Traces(TraceNoIn).Shape.Extrusions(0).zMinLayer).type
                            Case clsLayer.layerType.kElectrical
                                txtLayer.Text = objRevision.objECAD.Layers(objRevision.objECAD.Boards(0).Traces(TraceNoIn).Shape.Extrusions(0).zMinLayer).name + " (" + clsLanguage.langStr(1505) + ")"
                            Case clsLayer.layerType.kNonElectrical
                                txtLayer.Text = objRevision.objECAD.Layers(objRevision.objECAD.Boards(0).Traces(TraceNoIn).Shape.Extrusions(0).zMinLayer).name + " (" + clsLanguage.langStr(1506) + ")"
                            Case Else
                                txtLayer.Text = objRevision.objECAD.Layers(objRevision.objECAD.Boards(0).Traces(TraceNoIn).Shape.Extrusions(0).zMinLayer).name + " (" + clsLanguage.langStr(949) + ")" 'Planar Metal
                        End Select
                    End If

                  ' Set last so only user edits made after this point reach VerifyData.
                  Verify = True
                  Return True
            Catch
                  ' Any exception returns False and leaves Verify False.
                  Return False
            End Try
      End Function

      ''' <summary>
      ''' Writes both the name and the filter on every change of either control, so the live trace
      ''' always mirrors both. Index 1 calls FilterOut; any other index, including -1 for no
      ''' selection, calls FilterIn.
      ''' </summary>
      Private Sub VerifyData()
            If objRevision.objECAD.Boards(0).nTraces > 0 Then
                  objRevision.objECAD.Boards(0).Traces(lTraceNoIn).Name = txtTraceName.Text
                  Select Case cboFilter.SelectedIndex
                        Case 1
                              objRevision.objECAD.Boards(0).Traces(lTraceNoIn).FilterOut()
                        Case Else
                              objRevision.objECAD.Boards(0).Traces(lTraceNoIn).FilterIn()
                  End Select
                  RaiseEvent Recalculated()
            End If
      End Sub

      Private Sub cboFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.SelectedIndexChanged
            ' Edits take effect at once, not on Accept.
            If Verify And objRevision IsNot Nothing Then
                  VerifyData()
            End If
            If Verify Then
                  isDirty = True
            End If
      End Sub

      Private Sub txtTraceName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTraceName.TextChanged
            If Verify And objRevision IsNot Nothing Then
                  VerifyData()
            End If
            If Verify Then
                  isDirty = True
            End If
      End Sub

      Private Sub picAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.Click
            ' Nothing is written here because VerifyData has already applied every edit.
            isDirty = False
            RaiseEvent CloseControl()
      End Sub

      Private Sub picReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.Click
            If isDirty Then
                  ' Yes keeps the applied edits; No puts a copy of the snapshot back into the
                  ' board's trace list and raises Recalculated again.
                  If MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                        objRevision.objECAD.Boards(0).Traces(lTraceNoIn) = objLocalTrace.CopyOf          'restore the saved copy of the trace
                        RaiseEvent Recalculated()
                  End If
            End If
            isDirty = False
            RaiseEvent CloseControl()
      End Sub

      Private Sub picAccept_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.MouseEnter
            picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20_over"), System.Drawing.Bitmap)
      End Sub

      Private Sub picAccept_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAccept.MouseLeave
            picAccept.Image = DirectCast(rm.GetObject("Props_Accept_20x20"), System.Drawing.Bitmap)
      End Sub

      Private Sub picReject_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
            picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20_over"), System.Drawing.Bitmap)
      End Sub

      Private Sub picReject_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
            picReject.Image = DirectCast(rm.GetObject("Props_Reject_20x20"), System.Drawing.Bitmap)
      End Sub

      ''' <summary>
      ''' Uses the revision and index stored by LoadUDT. It gives the same prompt as Reject but does
      ''' not raise CloseControl.
      ''' </summary>
      Public Function SaveUDT(ByRef objRevisionIn As clsRevision, ByVal TraceNoIn As Integer, ByVal DisplayMode As Byte) As Boolean
            Try
                  ' An unedited panel returns True at once with no prompt.
                  If Not isDirty Then
                        Return True
                  End If
                  If isDirty Then
                        If MessageBox.Show(clsLanguage.langStr(2021), AppName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                              objRevision.objECAD.Boards(0).Traces(lTraceNoIn) = objLocalTrace.CopyOf          'restore the saved copy of the trace
                              RaiseEvent Recalculated()
                        End If
                  End If
                  isDirty = False
                  Return True
            Catch
                  ' Any exception, for example during the restore, returns False.
                  Return False
            End Try
      End Function

End Class
