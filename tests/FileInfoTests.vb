''' <summary>
''' Drives the file information panel against sample revisions. LoadUDT fills the text and number
''' boxes from the model, and each later edit is written straight into the model and raises
''' Recalculated. The reject button, or SaveUDT answered No, puts back the version and source system
''' values taken at load. The tests treat a non-null result from Answer as a sign that a prompt was
''' shown.
''' </summary>
Public Class FileInfoTests
   <Fact>
   Public Sub LoadUDT_ShowsTheFileAndEditsWriteThrough()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim ctl As New ctlFileInfo
      Dim recalculated As Integer
      AddHandler ctl.Recalculated, Sub() recalculated += 1
      Assert.True(ctl.LoadUDT(objRevisions, 3))
      Assert.Equal("IDF 3.0 " & cwLanguage.clsLanguage.langStr(414), ctl.txtFileType.Text)
      Assert.Equal(3D, ctl.numVersion.Value)
      Assert.Equal("Sample board", ctl.txtBoardName.Text)
      Assert.Equal("2026-11-30", ctl.txtDate.Text)
      Assert.Equal("Sample Vendor", ctl.txtSysVendor.Text)
      Assert.Equal("Sample ECAD", ctl.txtSysName.Text)
      Assert.Equal("2.1", ctl.txtSysVer.Text)
      ' Loading fills the controls without raising Recalculated, so the count only starts with the
      ' edits below.
      Assert.Equal(0, recalculated)

      ctl.numVersion.Value = 4
      ctl.txtBoardName.Text = "Renamed"
      ctl.txtSysVendor.Text = "Other Vendor"
      Assert.Equal(4, objRevisions.BoardFileVersion)
      Assert.Equal("Renamed", objRevisions.BoardName)
      Assert.Equal("Other Vendor", objRevisions.SourceAppVendor)
      ' Each of the three edits raises Recalculated once, taking the count from 0 to 3.
      Assert.Equal(3, recalculated)
   End Sub

   <Fact>
   Public Sub RejectAnsweredNo_RestoresVersionAndSourceSystem()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim ctl As New ctlFileInfo
      ctl.LoadUDT(objRevisions, 3)
      ctl.numVersion.Value = 7
      ctl.txtSysName.Text = "Changed"
      ctl.txtBoardName.Text = "Renamed"
      Dim closed As Boolean
      AddHandler ctl.CloseControl, Sub() closed = True
      ' Reject asks first; answering No undoes the edits and then raises CloseControl.
      Assert.NotNull(Answer(DialogResult.No, Sub() Click(ctl.picReject)))
      Assert.True(closed)
      Assert.Equal(3, objRevisions.BoardFileVersion)
      Assert.Equal("Sample ECAD", objRevisions.SourceAppName)
      ' The board name is not part of the snapshot.
      Assert.Equal("Renamed", objRevisions.BoardName)
   End Sub

   <Fact>
   Public Sub SaveUDT_AsksOnlyWhenChanged_AndBadVersionFailsTheLoad()
      Dim objRevisions As clsECADRevisions = Sample()
      Dim ctl As New ctlFileInfo
      ctl.LoadUDT(objRevisions, 3)
      ' Nothing has been edited since LoadUDT, so SaveUDT returns True without asking and Answer
      ' gives Nothing.
      Assert.Null(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveUDT(objRevisions, 3))))
      ctl.txtSysVer.Text = "9.9"
      ' After one edit the save does ask, and answering No brings back "2.1".
      Assert.NotNull(Answer(DialogResult.No, Sub() Assert.True(ctl.SaveUDT(objRevisions, 3))))
      Assert.Equal("2.1", objRevisions.SourceAppVersion)

      objRevisions.BoardFileVersion = -1
      ' A negative file version makes LoadUDT return False, even on a fresh control.
      Assert.False(New ctlFileInfo().LoadUDT(objRevisions, 1))
   End Sub
End Class
