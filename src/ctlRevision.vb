' Shows one revision record in a user control. LoadUDT keeps the given revision and ShowInfo fills
' the owner, timestamp, EDMD change and response fields, and a translated status text from it.
' Labels and tooltips are translated once, in the constructor. The reject picture raises
' CloseControl when clicked and swaps its image on hover.
Imports cwLanguage.clsLanguage
Imports cwOPTDEF.clsOptions


Public Class ctlRevision
   Dim objRevision As cwUDTDEF.clsRevision
   ''' <summary>
   ''' Resource manager over the embedded resource set, used here only for the reject picture's
   ''' hover images.
   ''' </summary>
   Dim rm As System.Resources.ResourceManager = New System.Resources.ResourceManager("cwPropertiesCtl.resPropertiesCtl", System.Reflection.Assembly.GetExecutingAssembly())
   Dim Verify As Boolean = False
   Public Event Recalculated()
   Public Event CloseControl()

   Sub New()

      InitializeComponent()
      TranslateForm()

   End Sub

   Private Sub TranslateForm()

      ' Takes the language from the options before any text below is looked up by number.
      CurrentLanguage = cwOPTDEF.clsOptions.Instance.CurrentLanguage

      lblOwner.Text = langStr(1329)
      lblDate.Text = langStr(909)
      lblStatus.Text = langStr(1330)

      ToolTip1.SetToolTip(lblOwner, langStr(1329))
      ToolTip1.SetToolTip(lblDate, langStr(909))
      ToolTip1.SetToolTip(lblStatus, langStr(1330))

      ToolTip1.SetToolTip(picAccept, langStr(937))
      ToolTip1.SetToolTip(picReject, langStr(938))

   End Sub

   ''' <summary>
   ''' Returns False if filling the fields throws, for example when the revision is Nothing; Verify
   ''' stays False while loading and becomes True only on success.
   ''' </summary>
   Public Function LoadUDT(ByRef objRevisionIn As cwUDTDEF.clsRevision) As Boolean

      Try
         Verify = False
         objRevision = objRevisionIn
         ShowInfo()
         Verify = True
         Return True
      Catch
         Return False
      End Try
   End Function

   Private Sub ShowInfo()
      ' Any owner other than ECAD is shown as MCAD.
      If objRevision.Owner = cwUDTDEF.clsRevision.RevisionOwner.ECAD Then
         txtOwner.Text = "ECAD"
      Else
         txtOwner.Text = "MCAD"
      End If

      txtDate.Text = objRevision.Timestamp.ToString(System.Globalization.CultureInfo.CurrentCulture)

      'EDMD
      txtChangeBy.Text = objRevision.EDMDChangedBy
      txtChangeFile.Text = objRevision.EDMDChangeFile
      txtChangeSys.Text = objRevision.EDMDChangeSystem
      txtRespBy.Text = objRevision.EDMDResponseBy
      txtRespFile.Text = objRevision.EDMDResponseFile


      ' Comparing with Nothing treats the type's default value as no response, so the field is
      ' left empty.
      If objRevision.EDMDResponseDate <> Nothing Then
         txtResponseDate.Text = objRevision.EDMDResponseDate.ToString(System.Globalization.CultureInfo.CurrentCulture)
      Else
         txtResponseDate.Text = ""
      End If
      txtRespSys.Text = objRevision.EDMDResponseSystem


      ' Accepted joins two texts. Pending depends on synchronised. Any other status checks the
      ' owner first, and ECAD ignores synchronised.
      Select Case objRevision.GetRevisionStatus
         Case cwUDTDEF.clsRevision.RevisionStatus.ACCEPTED
            txtStatus.Text = langStr(1314) & " (" & langStr(1338) & ")"
         Case cwUDTDEF.clsRevision.RevisionStatus.PENDING
            If objRevision.synchronised Then
               txtStatus.Text = langStr(1371)
            Else
               txtStatus.Text = langStr(1372)
            End If
         Case Else
            If objRevision.Owner = cwUDTDEF.clsRevision.RevisionOwner.ECAD Then
               txtStatus.Text = langStr(1349)
            Else
               If objRevision.synchronised Then
                  txtStatus.Text = langStr(1375)
               Else
                  txtStatus.Text = langStr(1350)
               End If
            End If
      End Select

   End Sub

   ''' <summary>
   ''' Only asks the host to close the control; the revision itself is not changed here.
   ''' </summary>
   Private Sub picReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picReject.Click
      RaiseEvent CloseControl()
   End Sub

   ''' <summary>
   ''' Shows the highlight image while hovering; MouseLeave restores the normal one.
   ''' </summary>
   Private Sub picReject_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseEnter
      picReject.Image = CType(rm.GetObject("Props_Reject_20x20_over"), Bitmap)
   End Sub

   Private Sub picReject_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReject.MouseLeave
      picReject.Image = CType(rm.GetObject("Props_Reject_20x20"), Bitmap)
   End Sub

End Class
