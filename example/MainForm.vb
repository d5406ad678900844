Imports cwPropertiesCtl

''' <summary>
''' The host's part: it holds the sample revisions, lists their items in the group list, shows one
''' panel at a time on them and handles the panels' events. Selecting a row of the list opens its
''' panel; Recalculated refreshes the list; CloseControl closes the panel.
''' </summary>
Public Class MainForm
   Inherits Form

   ''' <summary>
   ''' Built once with the form, before the constructor body runs. Every panel and the group list
   ''' work on this same object, so an edit made in one panel is what the list shows after a
   ''' refresh.
   ''' </summary>
   Private objRevisions As clsECADRevisions = SampleData.BuildRevisions()
   ''' <summary>
   ''' WithEvents lets the Handles clauses below bind to the group list's events.
   ''' </summary>
   Private WithEvents grpList As New ctlGroup With {.Dock = DockStyle.Top, .Height = 230}
   Private WithEvents lstPanels As New ListBox With {.Dock = DockStyle.Left, .Width = 170}
   Private pnlHost As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
   Private lblMessage As New Label With {.Dock = DockStyle.Bottom, .Height = 22}

   Public Sub New()
      Text = "Property panels example"
      ClientSize = New Size(900, 700)
      ' pnlHost is added first because Windows Forms lays out docked controls in reverse order of
      ' the collection. The edge-docked lists and label take their edges first, and the Fill panel
      ' gets only the space left over.
      Controls.Add(pnlHost)
      Controls.Add(lstPanels)
      Controls.Add(grpList)
      Controls.Add(lblMessage)
      ' Each name here must match a Case in ShowPanel. Plated hole and Non-plated hole share one
      ' panel, and so do the six outline kinds.
      lstPanels.Items.AddRange(New String() {"Revision", "File info", "Board", "Layer", "Trace", "Pad", "Filled area", "Note", "Via",
                                             "Plated hole", "Non-plated hole",
                                             "Route keepout", "Component keepout", "Component keepin", "Via keepout", "Component group",
                                             "Other outline", "Instance", "Component"})
      ' One whole-group record (cptID 0) per kind; the list shows a row for each item.
      objRevisions.selectedItems = NodePanels.Keys.Select(Function(t) New clsSelectedItem With {.nodeType = t}).ToArray()
      grpList.LoadObjECAD(objRevisions, True, False)
   End Sub

   Private ReadOnly Property Revision As clsRevision
      Get
         ' Every panel except File info is given only this latest revision. The older revision is
         ' reached only through objRevisions.
         Return objRevisions.latest
      End Get
   End Property

   ''' <summary>
   ''' The panel that opens on a row of the group list, by the row's nodeType.
   ''' </summary>
   Private Shared ReadOnly NodePanels As New Dictionary(Of String, String) From {
      {"BO", "Board"}, {"LY", "Layer"}, {"TR", "Trace"}, {"VA", "Via"}, {"FA", "Filled area"}, {"PD", "Pad"},
      {"RK", "Route keepout"}, {"CK", "Component keepout"}, {"CI", "Component keepin"}, {"VK", "Via keepout"}, {"CG", "Component group"},
      {"OO", "Other outline"}, {"NN", "Note"}, {"CO", "Instance"}, {"NH", "Non-plated hole"}, {"PH", "Plated hole"}}

   ''' <summary>
   ''' The row's nodeType must be a key of NodePanels, or the lookup throws. cptID and instID are
   ''' each lowered by one, so a row with cptID 1 and instID 1 opens item 0, instance 0.
   ''' </summary>
   Private Sub grpList_SelectComponent(ByRef objItem As clsSelectedItem) Handles grpList.SelectComponent
      ShowPanel(NodePanels(objItem.nodeType), objItem.cptID - 1, objItem.instID - 1)
   End Sub

   Private Sub lstPanels_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstPanels.SelectedIndexChanged
      If lstPanels.SelectedItem IsNot Nothing Then ShowPanel(lstPanels.SelectedItem.ToString())
   End Sub

   ''' <summary>
   ''' Opens the named panel on the first item of its kind (for an instance, U1).
   ''' </summary>
   Public Sub ShowPanel(ByVal name As String)
      ' For an instance, n = 1 picks the second component of the first board, whose instance 0 is
      ' U1 in the sample. Every other kind opens item 0.
      ShowPanel(name, If(name = "Instance", 1, 0), 0)
   End Sub

   ''' <summary>
   ''' Opens the named panel on item n of its kind; nInst is the instance of component n.
   ''' </summary>
   Public Sub ShowPanel(ByVal name As String, ByVal n As Integer, ByVal nInst As Integer)
      ' When the name matches no Case, ctl stays Nothing and loaded stays False. The steps after
      ' the Select then close any open panel and add nothing.
      Dim ctl As Control = Nothing
      Dim loaded As Boolean
      Select Case name
         Case "Revision"
            Dim ctlRev As New ctlRevision
            AddHandler ctlRev.CloseControl, AddressOf ClosePanel
            loaded = ctlRev.LoadUDT(Revision)
            ctl = ctlRev
         Case "File info"
            Dim ctlInfo As New ctlFileInfo
            AddHandler ctlInfo.Recalculated, AddressOf Recalculated
            AddHandler ctlInfo.CloseControl, AddressOf ClosePanel
            ' File info takes the whole revision set, not only the latest revision.
            loaded = ctlInfo.LoadUDT(objRevisions, 3)
            ctl = ctlInfo
         Case "Board"
            Dim ctlBrd As New ctlBoard
            AddHandler ctlBrd.Recalculated, AddressOf Recalculated
            AddHandler ctlBrd.CloseControl, AddressOf ClosePanel
            ' Only the message text is shown; the type argument is ignored.
            AddHandler ctlBrd.SendMessage, Sub(text As String, type As Byte) lblMessage.Text = text
            loaded = ctlBrd.LoadObjECAD(Revision, n, True, 0)
            ctl = ctlBrd
         Case "Layer"
            Dim ctlLay As New ctlLayer
            AddHandler ctlLay.Recalculated, AddressOf Recalculated
            AddHandler ctlLay.CloseControl, AddressOf ClosePanel
            loaded = ctlLay.LoadUDT(Revision, n, 0)
            ctl = ctlLay
         Case "Trace"
            Dim ctlTrc As New ctlTrace
            AddHandler ctlTrc.Recalculated, AddressOf Recalculated
            AddHandler ctlTrc.CloseControl, AddressOf ClosePanel
            loaded = ctlTrc.LoadUDT(Revision, n, 0)
            ctl = ctlTrc
         Case "Pad"
            Dim ctlPd As New ctlPad
            AddHandler ctlPd.Recalculated, AddressOf Recalculated
            AddHandler ctlPd.CloseControl, AddressOf ClosePanel
            loaded = ctlPd.LoadUDT(Revision, n, 0)
            ctl = ctlPd
         Case "Filled area"
            Dim ctlArea As New ctlFilledArea
            AddHandler ctlArea.Recalculated, AddressOf Recalculated
            AddHandler ctlArea.CloseControl, AddressOf ClosePanel
            loaded = ctlArea.LoadUDT(Revision, n, 0)
            ctl = ctlArea
         Case "Note"
            Dim ctlTxt As New ctlText
            AddHandler ctlTxt.Recalculated, AddressOf Recalculated
            AddHandler ctlTxt.CloseControl, AddressOf ClosePanel
            loaded = ctlTxt.LoadUDT(Revision, n, 0)
            ctl = ctlTxt
         Case "Via"
            Dim ctlV As New ctlVia
            AddHandler ctlV.Recalculated, AddressOf Recalculated
            AddHandler ctlV.CloseControl, AddressOf ClosePanel
            loaded = ctlV.LoadUDT(Revision, n, 0)
            ctl = ctlV
         Case "Plated hole", "Non-plated hole"
            Dim ctlHl As New ctlHole
            AddHandler ctlHl.Recalculated, AddressOf Recalculated
            AddHandler ctlHl.CloseControl, AddressOf ClosePanel
            AddHandler ctlHl.UpdateHoleName, AddressOf Recalculated
            ' One hole panel serves both lists, and the Boolean tells it which list n indexes. A
            ' hole rename triggers the same list refresh as a recalculation.
            loaded = ctlHl.LoadUDT(Revision, n, name = "Plated hole", 0)
            ctl = ctlHl
         Case "Route keepout", "Component keepout", "Component keepin", "Via keepout", "Component group", "Other outline"
            Dim ctlOut As New ctlOutline
            AddHandler ctlOut.Recalculated, AddressOf Recalculated
            AddHandler ctlOut.CloseControl, AddressOf ClosePanel
            ' OutlineTypes turns the panel name into the component type, so every name in this
            ' Case must be a key there.
            loaded = ctlOut.LoadUDT(Revision, OutlineTypes(name), n, 0)
            ctl = ctlOut
         Case "Instance"
            Dim ctlInst As New ctlInstance
            ' The lambda drops the refDesChanged flag, because Recalculated takes no arguments and
            ' refreshes the list in either case.
            AddHandler ctlInst.Recalculated, Sub(refDesChanged As Boolean) Recalculated()
            AddHandler ctlInst.CloseControl, AddressOf ClosePanel
            ' Config names are set up before the load, and only for a component that has some.
            ' With the default n = 1, this is the SOIC8 part, which carries Low and High.
            If Revision.objECAD.Boards(0).Components(n).ConfigNames.Count > 0 Then ctlInst.SetConfigNamesAndValues()
            loaded = ctlInst.LoadObjECAD(Revision, n, nInst, True, True, 0)
            ctl = ctlInst
         Case "Component"
            Dim ctlComp As New ctlComponent
            ' This panel always shows component 1 of the first board, whatever n is.
            Dim objComp As clsComponent = Revision.objECAD.Boards(0).Components(1)
            Dim customProps = cwDatabase.clsLibrary.Instance.GetAllCustomProperties()
            AddHandler ctlComp.Recalculated, AddressOf Recalculated
            AddHandler ctlComp.OKButton, AddressOf ClosePanel
            AddHandler ctlComp.CancelButton, AddressOf ClosePanel
            ' The library's custom properties get a row each, filled from the library by position.
            AddHandler ctlComp.SetCustomPropertiesValuesInRightPanel,
               Sub()
                  For i As Integer = 0 To customProps.Count - 1
                     ' Values are read by position with keys starting at 1, so the property at i =
                     ' 0 is read with key 1 and the one at i = 1 with key 2. The component's ID
                     ' must convert to an Integer for CInt.
                     ctlComp.SetValuesInCustomPropControl(customProps(i).Value, cwDatabase.clsLibrary.Instance.GetComponentPropertiesValue(CInt(objComp.ID), i + 1))
                  Next
               End Sub
            ' A new value is only reported in the status label; nothing else is written here.
            AddHandler ctlComp.SetNewCustomPropertValueInDatabase, Sub(strValue As String, nKey As Integer, strName As String) lblMessage.Text = "Library: " & strName & " = " & strValue
            ' Answers through the ByRef arguments: the document name is the component name plus
            ' .prt, for example SOIC8.prt, and the ID is the component's ID. strFile is not used.
            AddHandler ctlComp.GetComponentFileNameAndDocID, Sub(strFile As String, ByRef strDoc As String, ByRef strID As String)
                                                                strDoc = objComp.Name & ".prt"
                                                                strID = objComp.ID
                                                             End Sub
            ctlComp.SetDisplayMode(0) ' the default style
            ' Each library property gets its row with an empty value before ShowComponent runs.
            ' The SetCustomPropertiesValuesInRightPanel handler above fills the values when it is
            ' raised.
            For Each objProp In customProps
               ctlComp.SetCustomPropertyControlsInRightPanel(objProp.Value, "")
            Next
            ctlComp.EnableControl(True)
            loaded = ctlComp.ShowComponent(objComp, True)
            ctl = ctlComp
      End Select
      ' The old panel is closed only after the new control is built, and also when no Case
      ' matched. Because of this, pnlHost holds at most one panel.
      ClosePanel()
      If ctl Is Nothing Then Return
      ' A False result still shows the panel; only the status text tells that the item was not
      ' loaded.
      lblMessage.Text = If(loaded, name, name & ": the panel could not load the item.")
      pnlHost.Controls.Add(ctl)
   End Sub

   ''' <summary>
   ''' The keys must match the outline names in ShowPanel's Case list and in lstPanels.
   ''' </summary>
   Private Shared ReadOnly OutlineTypes As New Dictionary(Of String, clsBaseComponent.ComponentType) From {
      {"Route keepout", clsBaseComponent.ComponentType.cmpRouteKeepOut}, {"Component keepout", clsBaseComponent.ComponentType.cmpCompKeepOut},
      {"Component keepin", clsBaseComponent.ComponentType.cmpCompKeepIn}, {"Via keepout", clsBaseComponent.ComponentType.cmpViaKeepOuts},
      {"Component group", clsBaseComponent.ComponentType.cmpCompGroup}, {"Other outline", clsBaseComponent.ComponentType.cmpOtherOutline}}

   Private Sub Recalculated()
      grpList.RefreshCurrentView()
   End Sub

   Private Sub ClosePanel()
      ' The controls are copied into a list first, because removing them while looping over the
      ' live collection would change it under the loop. Each removed panel is disposed, so a
      ' closed panel is never reused.
      For Each ctl As Control In pnlHost.Controls.Cast(Of Control).ToList()
         pnlHost.Controls.Remove(ctl)
         ctl.Dispose()
      Next
   End Sub
End Class
