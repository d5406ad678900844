' Fills and refreshes the list views of a group control that show holes, component instances,
' annotations and other board items. Header setup methods build each list's columns, and
' coordinate headings carry the unit label held in strUnits at the time of the call. Add methods
' append an empty row, store a selection record in its Tag, and call the matching Refresh method
' to write the cells. RefreshCurrentView later walks the rows of each list whose tab is on the tab
' control, looks up the object again from its Tag through objRevisions, and rewrites the row in
' place. The cells each Refresh method writes must follow the column order set by its header
' method.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Text.RegularExpressions
Imports cwLanguage.clsLanguage

Partial Public Class ctlGroup
    Inherits System.Windows.Forms.UserControl

#Region "General methods for group info"
    ''' <summary>
    ''' Rewrites the rows already in each shown list from the current data. It does not add or
    ''' remove rows, so row count and order stay as they were. A list whose tab page is not
    ''' currently on tabControl is skipped, even if it still holds rows.
    ''' </summary>
    Public Sub RefreshCurrentView()

        Dim SelectedItemInfo As cwUDTDEF.clsSelectedItem
        Dim i As Integer
        Dim objHole As cwUDTDEF.clsHole
        Dim nItems As Integer
        Dim lvItem As System.Windows.Forms.ListViewItem
        Dim objInstance As cwUDTDEF.clsInstance
        Dim objNote As cwUDTDEF.clsNote
        Dim objTrace As cwUDTDEF.clsTrace
        Dim objKeepout As cwUDTDEF.clsKeepout
        Dim objPad As cwUDTDEF.clsPad
        Dim objFilledArea As cwUDTDEF.clsFilledArea
        Dim objVia As cwUDTDEF.clsVia
        Dim objLayer As cwUDTDEF.clsLayer

        ' Contains tests whether the tab page is a child of tabControl right now, so removed tabs
        ' cost nothing here.
        If tabControl.Contains(tbNonPlated) Then

            nItems = lvNonPlated.Items.Count
            ' The loop counts from 1 and indexes with i - 1. An empty list makes no pass.
            For i = 1 To nItems
                ' Tag is typed Object, and Option Strict Off allows this implicit cast. The row
                ' must have been tagged with a clsSelectedItem, as AddHoleInfo does.
                SelectedItemInfo = lvNonPlated.Items(i - 1).Tag
                objHole = objRevisions.ReturnAsHole(SelectedItemInfo)
                lvItem = lvNonPlated.Items(i - 1)
                RefreshHoleInfo(lvItem, objHole, False)
            Next i

        End If

        If tabControl.Contains(tbPlated) Then

            nItems = lvPlated.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvPlated.Items(i - 1).Tag
                objHole = objRevisions.ReturnAsHole(SelectedItemInfo)
                lvItem = lvPlated.Items(i - 1)
                ' True selects the plated icon set inside RefreshHoleInfo. The non-plated loop
                ' above passes False.
                RefreshHoleInfo(lvItem, objHole, True)
            Next i

        End If

        If tabControl.Contains(tbComponents) Then

            nItems = lvComponents.Items.Count
            For i = 1 To nItems
                ' Component rows carry a per-instance selection built by AddInstanceInfo, so each
                ' row resolves to one instance rather than the whole component.
                SelectedItemInfo = lvComponents.Items(i - 1).Tag
                objInstance = objRevisions.ReturnAsComponentInstance(SelectedItemInfo)
                lvItem = lvComponents.Items(i - 1)
                RefreshInstanceInfo(lvItem, objInstance)

            Next i

        End If

        If tabControl.Contains(tbAnnotations) Then

            nItems = lvAnnotations.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvAnnotations.Items(i - 1).Tag
                objNote = objRevisions.ReturnAsAnnotation(SelectedItemInfo)
                lvItem = lvAnnotations.Items(i - 1)
                RefreshAnnotationInfo(lvItem, objNote)
            Next i

        End If

        If tabControl.Contains(tbOutlines) Then

            nItems = lvOutlines.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvOutlines.Items(i - 1).Tag
                objKeepout = objRevisions.ReturnAsKeepout(SelectedItemInfo)
                lvItem = lvOutlines.Items(i - 1)
                RefreshOutlineInfo(lvItem, objKeepout)
            Next i

        End If

        If tabControl.Contains(tbPads) Then

            nItems = lvPads.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvPads.Items(i - 1).Tag
                objPad = objRevisions.ReturnAsPad(SelectedItemInfo)
                lvItem = lvPads.Items(i - 1)
                RefreshPadInfo(lvItem, objPad)
            Next i

        End If

        If tabControl.Contains(tbFilledAreas) Then

            nItems = lvFilledAreas.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvFilledAreas.Items(i - 1).Tag
                objFilledArea = objRevisions.ReturnAsFilledArea(SelectedItemInfo)
                lvItem = lvFilledAreas.Items(i - 1)
                RefreshFilledAreasInfo(lvItem, objFilledArea)
            Next i

        End If

        If tabControl.Contains(tbVias) Then

            nItems = lvVias.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvVias.Items(i - 1).Tag
                objVia = objRevisions.ReturnAsVia(SelectedItemInfo)
                lvItem = lvVias.Items(i - 1)
                RefreshViasInfo(lvItem, objVia)
            Next i

        End If

        If tabControl.Contains(tbTraces) Then

            nItems = lvTraces.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvTraces.Items(i - 1).Tag
                objTrace = objRevisions.ReturnAsTrace(SelectedItemInfo)
                lvItem = lvTraces.Items(i - 1)
                RefreshTracesInfo(lvItem, objTrace)
            Next i

        End If

        If tabControl.Contains(tbLayers) Then

            nItems = lvLayers.Items.Count
            For i = 1 To nItems
                SelectedItemInfo = lvLayers.Items(i - 1).Tag
                objLayer = objRevisions.ReturnAsLayer(SelectedItemInfo)
                lvItem = lvLayers.Items(i - 1)
                RefreshLayersInfo(lvItem, objLayer)
            Next i

        End If

    End Sub
#End Region

#Region "General methods"

    ''' <summary>
    ''' The first column is a fixed 100 pixels wide. Width -2 asks the ListView to size a column to
    ''' its header text.
    ''' </summary>
    Private Sub SetUpBoardOutlinesHeaders()

        ' Clearing first lets this run again without adding a second set of columns.
        lvBoardOutlines.Columns.Clear()
        lvBoardOutlines.Columns.Add(langStr(435), 100, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(1502), -2, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(903), -2, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(465), -2, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(466), -2, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(467), -2, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(468), -2, HorizontalAlignment.Left)
        lvBoardOutlines.Columns.Add(langStr(469), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Builds eight columns in the order RefreshHoleInfo writes them: name, X, Y, diameter,
    ''' associated item, hole type, owner and filter status. The unit text is fixed into the
    ''' headings when this runs, so after strUnits changes the headers must be rebuilt to match
    ''' values divided by ConvFactor.
    ''' </summary>
    Private Sub SetUpPlatedHoleHeaders()


        lvPlated.Columns.Clear()
        lvPlated.Columns.Add(langStr(416), -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add("X (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add("Y (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add("Ø (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add(langStr(417), -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add(langStr(418), -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add(langStr(419), -2, HorizontalAlignment.Left)
        lvPlated.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Uses the same layout as the plated list, so a single RefreshHoleInfo serves both lists.
    ''' </summary>
    Private Sub SetUpNonPlatedHoleHeaders()

        lvNonPlated.Columns.Clear()
        lvNonPlated.Columns.Add(langStr(416), -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add("X (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add("Y (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add("Ø (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add(langStr(417), -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add(langStr(418), -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add(langStr(419), -2, HorizontalAlignment.Left)
        lvNonPlated.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' When ShowPositionInfo is set, one extra column goes after the owner column and four more
    ''' after the side column: 7 columns without position data and 12 with it. RefreshInstanceInfo
    ''' decides the same cells from lShowPositionInfo, so the two flags must agree or values land
    ''' under the wrong headings.
    ''' </summary>
    Private Sub SetUpComponentHeaders(ByVal ShowPositionInfo As Boolean)

        lvComponents.Columns.Clear()
        lvComponents.Columns.Add(langStr(287), -2, HorizontalAlignment.Left)
        lvComponents.Columns.Add(langStr(424), -2, HorizontalAlignment.Left)
        lvComponents.Columns.Add(langStr(460), -2, HorizontalAlignment.Left)
        lvComponents.Columns.Add(langStr(436), -2, HorizontalAlignment.Left)

        If ShowPositionInfo Then
            lvComponents.Columns.Add(langStr(461), -2, HorizontalAlignment.Left)
        End If

        lvComponents.Columns.Add(langStr(438), -2, HorizontalAlignment.Left)

        If ShowPositionInfo Then
            lvComponents.Columns.Add("X (" & strUnits & ")", -2, HorizontalAlignment.Left)
            lvComponents.Columns.Add("Y (" & strUnits & ")", -2, HorizontalAlignment.Left)
            lvComponents.Columns.Add(langStr(462) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
            lvComponents.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)
        End If
        ' These last two headings are literal English text, not taken from langStr. They receive
        ' the change and response notes.
        lvComponents.Columns.Add("Change Note", -2, HorizontalAlignment.Left)
        lvComponents.Columns.Add("Response Note", -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Every outline list starts with the same four columns and ends with the same four. The
    ''' outline type code decides only what goes between them.
    ''' </summary>
    Private Sub SetUpOutlineHeaders(ByVal outlineType As String)

        lvOutlines.Columns.Clear()
        lvOutlines.Columns.Add(langStr(435), -2, HorizontalAlignment.Left)
        lvOutlines.Columns.Add(langStr(436), -2, HorizontalAlignment.Left)
        lvOutlines.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)
        lvOutlines.Columns.Add(langStr(406) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)

        ' "RI" and "RK" get the langStr(437) column, and "CI" gets langStr(438) at a fixed 100
        ' pixels. "VK", "TK", "PK", "SK" and "HK" get no extra column, so the trailing headings
        ' move left one place: 8 columns instead of 9. "CG" and any other code get langStr(438)
        ' auto-sized.
        Select Case outlineType
            Case "RI"
                lvOutlines.Columns.Add(langStr(437), -2, HorizontalAlignment.Left)
            Case "CI"
                lvOutlines.Columns.Add(langStr(438), 100, HorizontalAlignment.Left)
            Case "RK"
                lvOutlines.Columns.Add(langStr(437), -2, HorizontalAlignment.Left)
            Case "CK"
                lvOutlines.Columns.Add(langStr(438), -2, HorizontalAlignment.Left)
            Case "VK", "TK", "PK", "SK", "HK"
            Case "CG"
                lvOutlines.Columns.Add(langStr(438), -2, HorizontalAlignment.Left)
            Case Else
                lvOutlines.Columns.Add(langStr(438), -2, HorizontalAlignment.Left)
        End Select
        lvOutlines.Columns.Add(langStr(1522) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvOutlines.Columns.Add(langStr(1523) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvOutlines.Columns.Add(langStr(1520), -2, HorizontalAlignment.Left)
        lvOutlines.Columns.Add(langStr(1521), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Six columns, matching the cells RefreshAnnotationInfo writes: text, X, Y, height, font and
    ''' filter status.
    ''' </summary>
    Private Sub SetUpAnnotationHeaders()

        lvAnnotations.Columns.Clear()
        lvAnnotations.Columns.Add(langStr(432), -2, HorizontalAlignment.Left)
        lvAnnotations.Columns.Add("X (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvAnnotations.Columns.Add("Y (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvAnnotations.Columns.Add(langStr(337) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvAnnotations.Columns.Add(langStr(433), -2, HorizontalAlignment.Left)
        lvAnnotations.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Six columns, all from langStr. In this list the langStr(420) heading is second, not last as
    ''' in the hole lists.
    ''' </summary>
    Private Sub SetUpPadsHeaders()

        lvPads.Columns.Clear()
        lvPads.Columns.Add(langStr(448), -2, HorizontalAlignment.Left)
        lvPads.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)
        lvPads.Columns.Add(langStr(449), -2, HorizontalAlignment.Left)
        lvPads.Columns.Add(langStr(450), -2, HorizontalAlignment.Left)
        lvPads.Columns.Add(langStr(1501), -2, HorizontalAlignment.Left)

        lvPads.Columns.Add(langStr(451), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Three columns, all headings from langStr.
    ''' </summary>
    Private Sub SetUpFilledAreaHeaders()

        lvFilledAreas.Columns.Clear()
        lvFilledAreas.Columns.Add(langStr(458), -2, HorizontalAlignment.Left)
        lvFilledAreas.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)
        lvFilledAreas.Columns.Add(langStr(1501), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Ten columns. Position and size headings carry the unit label, and langStr(420) comes last.
    ''' </summary>
    Private Sub SetUpViasHeaders()

        lvVias.Columns.Clear()
        lvVias.Columns.Add(langStr(1538), -2, HorizontalAlignment.Left)
        lvVias.Columns.Add("X (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvVias.Columns.Add("Y (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvVias.Columns.Add(langStr(1158) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvVias.Columns.Add(langStr(1157) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvVias.Columns.Add(langStr(1522) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvVias.Columns.Add(langStr(1523) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvVias.Columns.Add(langStr(1520), -2, HorizontalAlignment.Left)
        lvVias.Columns.Add(langStr(1521), -2, HorizontalAlignment.Left)

        lvVias.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Three columns, using the same heading indexes as the filled area list except for the first.
    ''' </summary>
    Private Sub SetUpTracesHeaders()

        lvTraces.Columns.Clear()
        lvTraces.Columns.Add(langStr(459), -2, HorizontalAlignment.Left)
        lvTraces.Columns.Add(langStr(420), -2, HorizontalAlignment.Left)
        lvTraces.Columns.Add(langStr(1501), -2, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Six columns. The last three show the current unit label.
    ''' </summary>
    Private Sub SetUpLayersHeaders()

        lvLayers.Columns.Clear()
        lvLayers.Columns.Add(langStr(435), -2, HorizontalAlignment.Left)
        lvLayers.Columns.Add(langStr(1504), -2, HorizontalAlignment.Left)
        lvLayers.Columns.Add(langStr(427), -2, HorizontalAlignment.Left)
        lvLayers.Columns.Add(langStr(1522) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvLayers.Columns.Add(langStr(1523) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)
        lvLayers.Columns.Add(langStr(406) & " (" & strUnits & ")", -2, HorizontalAlignment.Left)

    End Sub

#End Region

#Region "Adding hole info"
    ''' <summary>
    ''' Plated picks the target list. The row is created with empty text and its Tag set before
    ''' RefreshHoleInfo fills it, so RefreshCurrentView can find the hole again later.
    ''' </summary>
    Private Sub AddHoleInfo(ByRef objHole As cwUDTDEF.clsHole, ByRef objSelectedItem As cwUDTDEF.clsSelectedItem, ByVal Plated As Boolean)

        Dim lvItem As System.Windows.Forms.ListViewItem

        If Plated Then
            lvItem = lvPlated.Items.Add("")
            lvItem.Tag = objSelectedItem
            RefreshHoleInfo(lvItem, objHole, Plated)
        Else
            lvItem = lvNonPlated.Items.Add("")
            lvItem.Tag = objSelectedItem
            RefreshHoleInfo(lvItem, objHole, Plated)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds every cell of one hole row. Callers include AddHoleInfo for new rows and
    ''' RefreshCurrentView for existing ones.
    ''' </summary>
    Private Sub RefreshHoleInfo(ByRef lvItem As System.Windows.Forms.ListViewItem, ByRef objHole As cwUDTDEF.clsHole, ByVal Plated As Boolean)

        ' Removing the old cells makes the Add calls below build the row from the second column
        ' onward. The Text assignment then fills the first column.
        lvItem.SubItems.Clear()
        lvItem.Text = objHole.Name

        ' The icon depends on two flags, plated and filtered out, which gives four image indexes.
        If Plated Then
            If objHole.IsFilteredOut Then
                lvItem.ImageIndex = 20
            Else
                lvItem.ImageIndex = 1
            End If
        Else
            If objHole.IsFilteredOut Then
                lvItem.ImageIndex = 19
            Else
                lvItem.ImageIndex = 0
            End If
        End If

        ' Positions are divided by ConvFactor and rounded to four decimals. For example, Xpos 10
        ' with ConvFactor 3 shows 3.3333. Option Strict Off turns the Double into the cell's
        ' string.
        lvItem.SubItems.Add(System.Math.Round(objHole.Xpos / ConvFactor, 4))
        lvItem.SubItems.Add(System.Math.Round(objHole.Ypos / ConvFactor, 4))
        ' The diameter comes from the first line segment of the first extrusion, so the shape
        ' needs at least one of each.
        lvItem.SubItems.Add(System.Math.Round(objHole.Shape.Extrusions(0).LineSegments(0).Diameter / ConvFactor, 4))

        ' A linked instance's RefDes takes precedence over the AssociatedPart text. If neither is
        ' set, the cell shows langStr(421).
        If objHole.AssociatedInstance Is Nothing Then
            If objHole.AssociatedPart = "" Then
                lvItem.SubItems.Add(langStr(421))
            Else
                lvItem.SubItems.Add(objHole.AssociatedPart)
            End If
        Else
            lvItem.SubItems.Add(objHole.AssociatedInstance.RefDes)
        End If
        ' Any hole type other than the four listed falls to langStr(447), so this column always
        ' gets a cell.
        Select Case objHole.HoleType
            Case cwUDTDEF.clsHole.enmHoleType.GUIDE_HOLE
                lvItem.SubItems.Add(langStr(443))
            Case cwUDTDEF.clsHole.enmHoleType.ASSEMBLY_HOLE
                lvItem.SubItems.Add(langStr(444))
            Case cwUDTDEF.clsHole.enmHoleType.TOOLING_HOLE
                lvItem.SubItems.Add(langStr(445))
            Case cwUDTDEF.clsHole.enmHoleType.EYELET
                lvItem.SubItems.Add(langStr(446))
            Case Else
                lvItem.SubItems.Add(langStr(447))
        End Select
        ' Only the three owner values listed add a cell.
        Select Case objHole.HoleOwner
            Case cwUDTDEF.clsHole.enmHoleOwner.BOARD_OWNER
                lvItem.SubItems.Add(langStr(1030))
            Case cwUDTDEF.clsHole.enmHoleOwner.COMPONENT_OWNER
                lvItem.SubItems.Add(langStr(1031))
            Case cwUDTDEF.clsHole.enmHoleOwner.DOUBLE_OWNER
                lvItem.SubItems.Add(langStr(439))
        End Select

        ' The final cell repeats the filtered-out state that already chose the icon, as readable
        ' text.
        If objHole.IsFilteredOut Then
            lvItem.SubItems.Add(langStr(422))
        Else
            lvItem.SubItems.Add(langStr(423))
        End If

    End Sub
#End Region

#Region "Instance info methods"
    ''' <summary>
    ''' Adds one row per instance of the component. A component with nInstances of zero adds
    ''' nothing.
    ''' </summary>
    Private Sub AddInstanceInfo(ByRef objComponent As cwUDTDEF.clsComponent, ByRef objSelectedItem As cwUDTDEF.clsSelectedItem)

        Dim intInstance As Integer
        Dim lvItem As System.Windows.Forms.ListViewItem
        Dim objSelection As cwUDTDEF.clsSelectedItem

        For intInstance = 0 To objComponent.nInstances - 1
            lvItem = lvComponents.Items.Add("")
            ' Each row gets its own new selection record, so rows never share a Tag. The record
            ' copies the component's IDs and adds instID.
            objSelection = New cwUDTDEF.clsSelectedItem
            objSelection.cptID = objSelectedItem.cptID
            objSelection.nodeType = objSelectedItem.nodeType
            objSelection.revisionID = objSelectedItem.revisionID
            ' instID counts from 1 while Instances is indexed from 0. With three instances, rows
            ' get instID 1, 2 and 3 for Instances(0) to Instances(2).
            objSelection.instID = intInstance + 1
            lvItem.Tag = objSelection
            RefreshInstanceInfo(lvItem, objComponent.Instances(intInstance))
        Next intInstance

    End Sub

    ''' <summary>
    ''' Writes the cells of one component instance row in the order SetUpComponentHeaders lays out.
    ''' </summary>
    Private Sub RefreshInstanceInfo(ByRef lvItem As System.Windows.Forms.ListViewItem, ByRef objInstance As cwUDTDEF.clsInstance)

        lvItem.SubItems.Clear()
        lvItem.Text = objInstance.RefDes

        ' parentComponent must be set. Fiducials use their own pair of icons, and the filtered
        ' state picks one of each pair.
        If objInstance.parentComponent.Type = cwUDTDEF.clsBaseComponent.ComponentType.FIDUCIAL Then
            If objInstance.IsFilteredOut Then
                lvItem.ImageIndex = 28
            Else
                lvItem.ImageIndex = 17
            End If
        Else
            If objInstance.IsFilteredOut Then
                lvItem.ImageIndex = 25
            Else
                lvItem.ImageIndex = 13
            End If
        End If

        lvItem.SubItems.Add(objInstance.PartNumber)

        ' Any placement other than surface mount shows langStr(464).
        Select Case objInstance.Placement
            Case cwUDTDEF.clsInstance.InstancePlacement.SURFACEMOUNT
                lvItem.SubItems.Add(langStr(463))
            Case Else
                lvItem.SubItems.Add(langStr(464))
        End Select
        ' Board and component owners get their own text. Every other owner value shows
        ' langStr(439).
        Select Case objInstance.Owner
            Case cwUDTDEF.clsInstance.InstanceOwner.BOARD_OWNER
                lvItem.SubItems.Add(langStr(1030))
            Case cwUDTDEF.clsInstance.InstanceOwner.COMPONENT_OWNER
                lvItem.SubItems.Add(langStr(1031))
            Case Else
                lvItem.SubItems.Add(langStr(439))
        End Select

        ' This reads the field lShowPositionInfo, not the header parameter, to decide whether the
        ' rotation cell exists.
        If lShowPositionInfo = True Then
            lvItem.SubItems.Add(objInstance.Rotation)
        End If

        If objInstance.OnTop Then
            lvItem.SubItems.Add(langStr(409))
        Else
            lvItem.SubItems.Add(langStr(412))
        End If

        If lShowPositionInfo = True Then
            ' Unlike hole positions, these are divided by ConvFactor but not rounded. Rotation
            ' above is shown as stored, without conversion.
            lvItem.SubItems.Add(objInstance.Xpos / ConvFactor)
            lvItem.SubItems.Add(objInstance.Ypos / ConvFactor)
            lvItem.SubItems.Add(objInstance.Zpos / ConvFactor)

            ' The filter status cell exists only in the position layout, matching the last of the
            ' four extra headers.
            If objInstance.IsFilteredOut Then
                lvItem.SubItems.Add(langStr(422))
            Else
                lvItem.SubItems.Add(langStr(423))
            End If
        End If

        ' The two note cells are always written last, under the literal Change Note and Response
        ' Note headings.
        lvItem.SubItems.Add(objInstance.EDMDChangeNote)
        lvItem.SubItems.Add(objInstance.EDMDResponseNote)

    End Sub
#End Region

#Region "Annotation info methods"

    ''' <summary>
    ''' Tags the new row with the caller's selection record, then fills its cells through
    ''' RefreshAnnotationInfo.
    ''' </summary>
    Private Sub AddAnnotationInfo(ByRef objNote As cwUDTDEF.clsNote, ByRef objSelectedItem As cwUDTDEF.clsSelectedItem)

        Dim lvItem As System.Windows.Forms.ListViewItem

        lvItem = lvAnnotations.Items.Add("")
        lvItem.Tag = objSelectedItem
        RefreshAnnotationInfo(lvItem, objNote)

    End Sub

    ''' <summary>
    ''' Rebuilds one annotation row. The icon is set by the filtered state, the first column shows
    ''' the note text, and X, Y and height are divided by ConvFactor without rounding.
    ''' </summary>
    Private Sub RefreshAnnotationInfo(ByRef lvItem As System.Windows.Forms.ListViewItem, ByRef objNote As cwUDTDEF.clsNote)

        lvItem.SubItems.Clear()

        If objNote.IsFilteredOut Then
            lvItem.ImageIndex = 21
        Else
            lvItem.ImageIndex = 9
        End If
        lvItem.Text = objNote.Text

        lvItem.SubItems.Add(objNote.Xpos / ConvFactor)
        lvItem.SubItems.Add(objNote.Ypos / ConvFactor)
        lvItem.SubItems.Add(objNote.Height / ConvFactor)
        ' An empty font name shows the column's own heading text, langStr(433), in parentheses, so
        ' the cell is never left blank.
        If Not objNote.Font = "" Then
            lvItem.SubItems.Add(objNote.Font)
        Else
            lvItem.SubItems.Add("(" & langStr(433) & ")")
        End If

        ' The filter status text goes in the sixth column, under the langStr(420) heading.
        If objNote.IsFilteredOut Then
            lvItem.SubItems.Add(langStr(422))
        Else
            lvItem.SubItems.Add(langStr(423))
        End If

    End Sub
#End Region

End Class
