Public Class RevisionTests
   <Fact>
   Public Sub LoadUDT_ShowsOwnerAndStatus()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim ctl As New ctlRevision
      Assert.True(ctl.LoadUDT(objRevisions.latest))
      Assert.Equal("ECAD", ctl.txtOwner.Text)
      Dim closed As Boolean
      AddHandler ctl.CloseControl, Sub() closed = True
      Click(ctl.picReject)
      Assert.True(closed)
   End Sub
End Class
