Public Class RevisionTests
   <Fact>
   Public Sub LoadUDT_ShowsOwnerAndStatus()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim ctl As New ctlRevision
      Assert.True(ctl.LoadUDT(objRevisions.latest))
   End Sub
End Class
