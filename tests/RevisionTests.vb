Imports cwLanguage.clsLanguage

''' <summary>
''' Each test builds its own ctlRevision from fresh sample data, so no test depends on what another
''' left behind.
''' </summary>
Public Class RevisionTests
   <Fact>
   Public Sub LoadUDT_ShowsTheRevisionAndRejectCloses()
      Dim objRevision As clsRevision = Sample().latest
      Dim ctl As New ctlRevision
      Assert.True(ctl.LoadUDT(objRevision))
      Assert.Equal("ECAD", ctl.txtOwner.Text)
      ' Both sides are formatted with the current culture, so the check holds whatever culture the
      ' machine runs.
      Assert.Equal(objRevision.Timestamp.ToString(Globalization.CultureInfo.CurrentCulture), ctl.txtDate.Text)
      Assert.Equal("A. Designer", ctl.txtChangeBy.Text)
      Assert.Equal("sample_v3.idx", ctl.txtChangeFile.Text)
      Assert.Equal("", ctl.txtResponseDate.Text)
      Assert.Equal(langStr(1372), ctl.txtStatus.Text)
      Dim closed As Boolean
      ' The lambda captures the local flag, so the assertion below shows the reject click raised
      ' CloseControl.
      AddHandler ctl.CloseControl, Sub() closed = True
      Click(ctl.picReject)
      Assert.True(closed)
   End Sub

   <Fact>
   Public Sub ALanguageWithoutStrings_ShowsEnglish()
      ' The control picks up the options' language when it is constructed, which the next
      ' assertions confirm.
      cwOPTDEF.clsOptions.Instance.CurrentLanguage = 7
      Try
         Dim ctl As New ctlRevision
         Assert.Equal(7, CurrentLanguage)
         Assert.Equal("Owner", ctl.lblOwner.Text)
      Finally
         cwOPTDEF.clsOptions.Instance.CurrentLanguage = 0
         CurrentLanguage = 0
      End Try
   End Sub

   <Fact>
   Public Sub StatusText_FollowsStatusOwnerAndSynchronised()
      Dim objRevision As clsRevision = Sample().Revisions(0)
      Dim ctl As New ctlRevision
      ctl.LoadUDT(objRevision)
      Assert.Equal("MCAD", ctl.txtOwner.Text)
      Assert.Equal(New Date(2026, 11, 3).ToString(Globalization.CultureInfo.CurrentCulture), ctl.txtResponseDate.Text)
      Assert.Equal(langStr(1314) & " (" & langStr(1338) & ")", ctl.txtStatus.Text)
      ' Each change is followed by another LoadUDT, which shows the status text is rebuilt on
      ' every load.
      objRevision.Status = clsRevision.RevisionStatus.PENDING
      objRevision.synchronised = True
      ctl.LoadUDT(objRevision)
      Assert.Equal(langStr(1371), ctl.txtStatus.Text)
      objRevision.Status = clsRevision.RevisionStatus.REJECTED
      ctl.LoadUDT(objRevision)
      Assert.Equal(langStr(1375), ctl.txtStatus.Text)
      objRevision.synchronised = False
      ctl.LoadUDT(objRevision)
      Assert.Equal(langStr(1350), ctl.txtStatus.Text)
      objRevision.Owner = clsRevision.RevisionOwner.ECAD
      objRevision.synchronised = True
      ctl.LoadUDT(objRevision)
      Assert.Equal(langStr(1349), ctl.txtStatus.Text)
   End Sub
End Class
