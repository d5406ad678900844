' Shows the details of selected board items on a tab control, with one tab and list view per kind
' of item: holes, components, notes, outlines, pads, filled areas, vias, traces, layers and board
' outlines. The constructor picks the units label and conversion factor from the global options
' and builds the fixed column headers. LoadObjECAD then takes a revisions object and clears every
' list. For each selected item it finds the revision and either one element or every element of
' that kind, and passes each to the matching Add...Info routine. Tabs are added as rows arrive and
' removed when left empty, and the tab for the final selection is brought to the front.
Imports System.Linq
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports cwDatabase.clsLibrary
Imports cwUDTDEF
Imports cwDatabase
Imports cwOPTDEF


Partial Public Class ctlGroup
   Inherits System.Windows.Forms.UserControl

   ''' <summary>
   ''' Units label chosen once in the constructor from the DisplayUnits option, picked from the
   ''' language table together with ConvFactor so that the label and the factor always match.
   ''' </summary>
   Private strUnits As String
   ''' <summary>
   ''' Copy of the ShowPositionInfo argument from the latest LoadObjECAD call. It drives both the
   ''' component column layout and HighlightLastInstance, so it is only meaningful after LoadObjECAD
   ''' has run at least once.
   ''' </summary>
   Private lShowPositionInfo As Boolean

   ''' <summary>
   ''' Builds the designer controls, then fixes the language, units and column headers. It does this
   ''' once, so an options change made later is not picked up by an existing instance.
   ''' </summary>
   Public Sub New()
      InitializeComponent()
      ' The language must be set before any langStr lookup below, otherwise the units label and
      ' the headers would come from whatever language was current before.
      cwLanguage.clsLanguage.CurrentLanguage = clsOptions.Instance.CurrentLanguage
      ' DisplayUnits value 1 selects text 1015 with factor 0.0254. Any other value, including 0 or
      ' an unexpected number, falls to text 1014 with factor 1.
      If clsOptions.Instance.DisplayUnits = 1 Then
         strUnits = cwLanguage.clsLanguage.langStr(1015)
         ' ConvFactor is not declared here but is set in both branches, so it always holds one of
         ' the two values once construction finishes.
         ConvFactor = 0.0254
      Else
         strUnits = cwLanguage.clsLanguage.langStr(1014)
         ConvFactor = 1
      End If
      ' Captures the list view's colours as InitializeComponent left them, before any rows are
      ' added or highlighted, so the original pair stays available in lvBackColour and
      ' lvForeColour.
      lvBackColour = lvComponents.BackColor
      lvForeColour = lvComponents.ForeColor
      ' The component and outline headers depend on what LoadObjECAD lists, so they are built there.
      SetUpNonPlatedHoleHeaders()
      SetUpPlatedHoleHeaders()
      SetUpAnnotationHeaders()
      SetUpPadsHeaders()
      SetUpFilledAreaHeaders()
      SetUpViasHeaders()
      SetUpTracesHeaders()
      SetUpLayersHeaders()
      SetUpBoardOutlinesHeaders()
   End Sub

   ''' <summary>
   ''' Refills every list from the selection held in objRevisionsIn and returns True, or shows the
   ''' exception text and returns False. Each call starts from empty lists, so calling it again
   ''' replaces the previous display rather than adding to it. SelectLast is only stored here, in
   ''' lSelectLast.
   ''' </summary>
   Public Function LoadObjECAD(ByRef objRevisionsIn As clsECADRevisions,
                               ByVal ShowPositionInfo As Boolean,
                               ByVal SelectLast As Boolean) As Boolean


      ' Everything, including indexing into the board arrays, runs inside this Try, so a bad index
      ' or a missing revision ends the load early with lists partly filled.
      Try
         ' The passed object is kept in objRevisions and read through that field below.
         ' ReturnAsKeepout is still called on objRevisionsIn, which refers to the same object.
         objRevisions = objRevisionsIn
         lShowPositionInfo = ShowPositionInfo
         ' Component headers depend on the position flag, so they are rebuilt on every load
         ' instead of once in the constructor.
         SetUpComponentHeaders(lShowPositionInfo)
         lSelectLast = SelectLast

         'Clear controls
         lvBoardOutlines.Items.Clear()
         ' All eleven lists are emptied before the loop because the Add...Info routines only
         ' append. The hide-empty-tabs step at the end relies on these counts starting at zero.
         lvNonPlated.Items.Clear()
         lvPlated.Items.Clear()
         lvComponents.Items.Clear()
         lvAnnotations.Items.Clear()
         lvOutlines.Items.Clear()
         lvPads.Items.Clear()
         lvFilledAreas.Items.Clear()
         lvVias.Items.Clear()
         lvTraces.Items.Clear()
         lvLayers.Items.Clear()

         ' Processes the selection in order, so rows appear in selection order. Zero selected
         ' items leaves every list empty, which then removes every tab.
         For v As Integer = 0 To objRevisions.nSelectedItems - 1
            'Configure properties

            Dim nRevision As Integer = objRevisions.selectedItems(v).revisionID
            ' cptID is 1-based, so 0 becomes -1 here, which means show every element of the kind.
            ' For example, cptID 4 gives array index 3.
            Dim nCPTID As Integer = objRevisions.selectedItems(v).cptID - 1
            ' Only the board outline case uses this. It picks the extrusion by extrudeID rather
            ' than by cptID.
            Dim nEXID As Integer = objRevisions.selectedItems(v).extrudeID - 1

            ' Node types not listed below match no Case and are skipped without any row or error.
            Select Case objRevisions.selectedItems(v).nodeType
               Case "NH" 'Non-Plated Holes
                  ' Inserting at index 0 puts newly needed tabs first, so the tab order reflects
                  ' the order in which kinds were first met during this and earlier loads.
                  If Not tabControl.Contains(tbNonPlated) Then tabControl.TabPages.Insert(0, tbNonPlated)
                  ' With nCPTID = -1 every element is listed. Each gets a fresh clsSelectedItem
                  ' copying the node type and revision, with cptID set to i + 1, so each row
                  ' carries the same 1-based ID a single selection of it would have.
                  If nCPTID = -1 Then
                     ' Revision IDs below 2 (0 or 1) map to the latest data. Any higher ID maps to
                     ' Revisions(ID - 2). For example, revisionID 3 reads Revisions(1), and
                     ' revisionID 2 reads Revisions(0).
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nNonPlatedHoles - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           ' For example, a board with 3 non-plated holes yields rows with cptID
                           ' 1, 2 and 3, holding indexes 0 to 2.
                           objSel.cptID = i + 1
                           AddHoleInfo(objRevisions.latest.objECAD.Boards(0).NonPlatedHoles(i), objSel, False)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nNonPlatedHoles - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddHoleInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).NonPlatedHoles(i), objSel, False)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        ' The original selected item is passed on unchanged here, not a copy,
                        ' since it already carries its own cptID.
                        AddHoleInfo(objRevisions.latest.objECAD.Boards(0).NonPlatedHoles(nCPTID), objRevisions.selectedItems(v), False)
                     Else
                        AddHoleInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).NonPlatedHoles(nCPTID), objRevisions.selectedItems(v), False)
                     End If
                  End If

                  ' Only the final selected item decides which tab is shown. If the last item is a
                  ' via, the Vias tab wins even when most rows are holes.
                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbNonPlated
                     ' The last-row highlight is only applied for the kind of the final item;
                     ' lists of earlier kinds get none.
                     HighlightLastInstance(lvNonPlated, lShowPositionInfo)
                  End If


               ' Same pattern as the non-plated case, reading PlatedHoles instead and passing True
               ' as the third argument to AddHoleInfo, so both hole kinds share one routine.
               Case "PH" 'Plated Holes
                  If Not tabControl.Contains(tbPlated) Then tabControl.TabPages.Insert(0, tbPlated)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nPlatedHoles - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddHoleInfo(objRevisions.latest.objECAD.Boards(0).PlatedHoles(i), objSel, True)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nPlatedHoles - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddHoleInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).PlatedHoles(i), objSel, True)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddHoleInfo(objRevisions.latest.objECAD.Boards(0).PlatedHoles(nCPTID), objRevisions.selectedItems(v), True)
                     Else
                        AddHoleInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).PlatedHoles(nCPTID), objRevisions.selectedItems(v), True)
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbPlated
                     HighlightLastInstance(lvPlated, lShowPositionInfo)
                  End If

               ' Components follow the same revision and all-or-one rules. Their column layout was
               ' already fixed by SetUpComponentHeaders at the start of this call.
               Case "CO" 'Component
                  If Not tabControl.Contains(tbComponents) Then tabControl.TabPages.Insert(0, tbComponents)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nComponents - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddInstanceInfo(objRevisions.latest.objECAD.Boards(0).Components(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nComponents - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddInstanceInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Components(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddInstanceInfo(objRevisions.latest.objECAD.Boards(0).Components(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddInstanceInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Components(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbComponents
                     HighlightLastInstance(lvComponents, lShowPositionInfo)
                  End If

               ' Notes are filled into lvAnnotations under the tbAnnotations tab.
               Case "NN" 'Notes
                  If Not tabControl.Contains(tbAnnotations) Then tabControl.TabPages.Insert(0, tbAnnotations)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nNotes - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddAnnotationInfo(objRevisions.latest.objECAD.Boards(0).Notes(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nNotes - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddAnnotationInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Notes(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddAnnotationInfo(objRevisions.latest.objECAD.Boards(0).Notes(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddAnnotationInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Notes(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbAnnotations
                     HighlightLastInstance(lvAnnotations, lShowPositionInfo)
                  End If

               ' All these outline and keepout kinds share one tab and list. The element count for
               ' each comes from nKeepoutsOfType with the node type, not from a separate array.
               Case "CK", "RK", "VK", "TK", "PK", "SK", "HK", "CI", "RI" _
                  , "CG" _
                  , "OO" _
                  , "UG"
                  If Not tabControl.Contains(tbOutlines) Then tabControl.TabPages.Insert(0, tbOutlines)
                  ' Headers are rebuilt for each outline item processed, so when several outline
                  ' kinds are selected the columns end up matching the last one handled, while
                  ' rows from earlier kinds remain.
                  SetUpOutlineHeaders(objRevisions.selectedItems(v).nodeType)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        ' Only the count is read from the board here; the element itself is
                        ' fetched by ReturnAsKeepout from the constructed selected item, using its
                        ' node type, revision and cptID.
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nKeepoutsOfType(objRevisions.selectedItems(v).nodeType) - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           ' The same ReturnAsKeepout call is used for both the latest and older
                           ' revisions. Only the loop bound differs between the two branches.
                           AddOutlineInfo(objRevisionsIn.ReturnAsKeepout(objSel), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nKeepoutsOfType(objRevisions.selectedItems(v).nodeType) - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddOutlineInfo(objRevisionsIn.ReturnAsKeepout(objSel), objSel)
                        Next
                     End If
                  Else
                     ' The single-outline path does not branch on the revision ID; it passes the
                     ' whole selected item, revision included, to ReturnAsKeepout.
                     AddOutlineInfo(objRevisionsIn.ReturnAsKeepout(objRevisions.selectedItems(v)), objRevisions.selectedItems(v))
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbOutlines
                     HighlightLastInstance(lvOutlines, lShowPositionInfo)
                  End If

               ' Pads come from Boards(0) like every board-level kind here, so elements of any
               ' other board in the array are never listed.
               Case "PD" 'Pads
                  If Not tabControl.Contains(tbPads) Then tabControl.TabPages.Insert(0, tbPads)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nPads - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddPadInfo(objRevisions.latest.objECAD.Boards(0).Pads(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nPads - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddPadInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Pads(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddPadInfo(objRevisions.latest.objECAD.Boards(0).Pads(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddPadInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Pads(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbPads
                     HighlightLastInstance(lvPads, lShowPositionInfo)
                  End If

               ' Filled areas follow the same all-or-one and revision mapping, filling
               ' lvFilledAreas.
               Case "FA" 'Filled Areas
                  If Not tabControl.Contains(tbFilledAreas) Then tabControl.TabPages.Insert(0, tbFilledAreas)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nFilledAreas - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddFilledAreasInfo(objRevisions.latest.objECAD.Boards(0).FilledAreas(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nFilledAreas - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddFilledAreasInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).FilledAreas(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddFilledAreasInfo(objRevisions.latest.objECAD.Boards(0).FilledAreas(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddFilledAreasInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).FilledAreas(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbFilledAreas
                     HighlightLastInstance(lvFilledAreas, lShowPositionInfo)
                  End If

               ' Vias follow the same all-or-one and revision mapping, filling lvVias.
               Case "VA" 'Vias
                  If Not tabControl.Contains(tbVias) Then tabControl.TabPages.Insert(0, tbVias)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nVias - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddViasInfo(objRevisions.latest.objECAD.Boards(0).Vias(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nVias - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddViasInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Vias(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddViasInfo(objRevisions.latest.objECAD.Boards(0).Vias(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddViasInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Vias(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbVias
                     HighlightLastInstance(lvVias, lShowPositionInfo)
                  End If

               ' Traces follow the same all-or-one and revision mapping, filling lvTraces.
               Case "TR" 'Traces
                  If Not tabControl.Contains(tbTraces) Then tabControl.TabPages.Insert(0, tbTraces)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).nTraces - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddTracesInfo(objRevisions.latest.objECAD.Boards(0).Traces(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).nTraces - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddTracesInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Traces(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddTracesInfo(objRevisions.latest.objECAD.Boards(0).Traces(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddTracesInfo(objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Traces(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbTraces
                     HighlightLastInstance(lvTraces, lShowPositionInfo)
                  End If

               ' Layers are read from objECAD directly rather than from Boards(0), so the count
               ' and the array are the design's layers.
               Case "LY" 'Layers
                  If Not tabControl.Contains(tbLayers) Then tabControl.TabPages.Insert(0, tbLayers)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        ' For example, with 2 layers in the latest data, rows get cptID 1 and 2
                        ' for Layers(0) and Layers(1).
                        For i As Integer = 0 To objRevisions.latest.objECAD.nLayers - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddLayersInfo(objRevisions.latest.objECAD.Layers(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.nLayers - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddLayersInfo(objRevisions.Revisions(nRevision - 2).objECAD.Layers(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        AddLayersInfo(objRevisions.latest.objECAD.Layers(nCPTID), objRevisions.selectedItems(v))
                     Else
                        AddLayersInfo(objRevisions.Revisions(nRevision - 2).objECAD.Layers(nCPTID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbLayers
                     HighlightLastInstance(lvLayers, lShowPositionInfo)
                  End If

               ' Board outlines are the extrusions of Boards(0).Shape. Unlike the other kinds, the
               ' whole revision object is passed along with the extrusion.
               Case "BO"
                  If Not tabControl.Contains(tbBoardOutlines) Then tabControl.TabPages.Insert(0, tbBoardOutlines)
                  If nCPTID = -1 Then
                     If nRevision < 2 Then
                        ' The all-extrusions test still uses cptID being 0, even though the single
                        ' case below indexes by extrudeID.
                        For i As Integer = 0 To objRevisions.latest.objECAD.Boards(0).Shape.nExtrusions - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           ' In the all case the constructed item sets only cptID to i + 1; its
                           ' extrudeID is left unset.
                           AddBoardOutlinesInfo(objRevisions.latest, objRevisions.latest.objECAD.Boards(0).Shape.Extrusions(i), objSel)
                        Next
                     Else
                        For i As Integer = 0 To objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Shape.nExtrusions - 1
                           Dim objSel As New clsSelectedItem
                           objSel.nodeType = objRevisions.selectedItems(v).nodeType
                           objSel.revisionID = objRevisions.selectedItems(v).revisionID
                           objSel.cptID = i + 1
                           AddBoardOutlinesInfo(objRevisions.Revisions(nRevision - 2), objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Shape.Extrusions(i), objSel)
                        Next
                     End If
                  Else
                     If nRevision < 2 Then
                        ' The single extrusion is chosen by nEXID (extrudeID - 1), so extrudeID 1
                        ' gives Extrusions(0).
                        AddBoardOutlinesInfo(objRevisions.latest, objRevisions.latest.objECAD.Boards(0).Shape.Extrusions(nEXID), objRevisions.selectedItems(v))
                     Else
                        AddBoardOutlinesInfo(objRevisions.Revisions(nRevision - 2), objRevisions.Revisions(nRevision - 2).objECAD.Boards(0).Shape.Extrusions(nEXID), objRevisions.selectedItems(v))
                     End If
                  End If

                  If v = objRevisions.nSelectedItems - 1 Then
                     tabControl.SelectedTab = tbBoardOutlines
                     HighlightLastInstance(lvBoardOutlines, lShowPositionInfo)
                  End If
            End Select
         Next

         'Hide empty tabs

         If lvAnnotations.Items.Count = 0 And tabControl.Contains(tbAnnotations) = True Then tabControl.TabPages.Remove(tbAnnotations)
         If lvComponents.Items.Count = 0 And tabControl.Contains(tbComponents) = True Then tabControl.TabPages.Remove(tbComponents)

         ' A tab stays only if this call added at least one row to its list. Contains guards
         ' against removing a page that was never inserted, and removed pages come back at index 0
         ' on a later load.
         If lvFilledAreas.Items.Count = 0 And tabControl.Contains(tbFilledAreas) = True Then tabControl.TabPages.Remove(tbFilledAreas)
         If lvLayers.Items.Count = 0 And tabControl.Contains(tbLayers) = True Then tabControl.TabPages.Remove(tbLayers)
         If lvNonPlated.Items.Count = 0 And tabControl.Contains(tbNonPlated) = True Then tabControl.TabPages.Remove(tbNonPlated)
         If lvOutlines.Items.Count = 0 And tabControl.Contains(tbOutlines) = True Then tabControl.TabPages.Remove(tbOutlines)
         If lvPads.Items.Count = 0 And tabControl.Contains(tbPads) = True Then tabControl.TabPages.Remove(tbPads)
         If lvPlated.Items.Count = 0 And tabControl.Contains(tbPlated) = True Then tabControl.TabPages.Remove(tbPlated)
         If lvTraces.Items.Count = 0 And tabControl.Contains(tbTraces) = True Then tabControl.TabPages.Remove(tbTraces)
         If lvVias.Items.Count = 0 And tabControl.Contains(tbVias) = True Then tabControl.TabPages.Remove(tbVias)
         ' The board outlines tab is checked like the rest, so the tab selected above can still be
         ' removed only if its list is empty, which cannot happen once it received a row.
         If lvBoardOutlines.Items.Count = 0 And tabControl.Contains(tbBoardOutlines) = True Then tabControl.TabPages.Remove(tbBoardOutlines)

         ' True means every selected item was processed and the empty tabs were pruned.
         Return True
      Catch ex As Exception
         ' Any exception, such as an index past nSelectedItems, a cptID past the element count or
         ' a revision ID beyond Revisions, is reported in a message box. Rows and tabs added
         ' before the failure are left as they are, and the empty-tab pruning is skipped.
         MsgBox(ex.ToString)
         Return False
      End Try
   End Function

End Class
