' Handles item clicks and column-header clicks for the control's list views. On an item click, a
' list view resets its last item to the colours held in lvForeColour and lvBackColour. If an item
' is selected, it then raises SelectComponent with that item's Tag. A column click goes to
' SortColumns, which picks ascending or descending from the SortingColumn and SortAscending fields
' that all the list views share. It then sorts once with a ListViewCompare and detaches it.
' ListViewCompare orders rows by one column's text, with numeric rules for some type codes and a
' letter-plus-number rule for others.
Partial Public Class ctlGroup
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Signature for a double-click notification carrying an object type string plus component and
    ''' instance numbers.
    ''' </summary>
    Public Delegate Sub DoubleClickComponentEventHandler(ByVal ObjectType As String, ByVal ComponentNo As Integer, ByVal InstanceNo As Integer)
    ''' <summary>
    ''' The item is passed ByRef, but each RaiseEvent below passes a CType expression, so a handler
    ''' that reassigns the argument changes only a temporary, never the item's Tag.
    ''' </summary>
    Public Delegate Sub SelectComponentEventHandler(ByRef objSelectedItem As cwUDTDEF.clsSelectedItem)

    ''' <summary>
    ''' Header of the column sorted last, shared by every list view here; a header from a different
    ''' list view never equals it, so switching lists always counts as a new column.
    ''' </summary>
    Private SortingColumn As ColumnHeader
    ''' <summary>
    ''' The order the next repeat click on SortingColumn will use; choosing a different column sets it
    ''' back, so that the repeat click there sorts descending.
    ''' </summary>
    Private SortAscending As Boolean
    ''' <summary>
    ''' Colours written back onto a list's last item by each click handler before the selection is
    ''' reported.
    ''' </summary>
    Private lvBackColour, lvForeColour As System.Drawing.Color

    Friend WithEvents lvPlated As System.Windows.Forms.ListView
    Friend WithEvents lvNonPlated As System.Windows.Forms.ListView
    Friend WithEvents lvComponents As System.Windows.Forms.ListView
    Friend WithEvents lvAnnotations As System.Windows.Forms.ListView
    Public Event SelectComponent As SelectComponentEventHandler

#Region "ListView Events Controllers"
    Private Sub lvAnnotations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAnnotations.Click
        Dim iCount As Integer

        ' The count guards the last-item access, so clicking an empty list only skips the colour
        ' reset.
        iCount = Me.lvAnnotations.Items.Count
        If iCount > 0 Then
            ' Only the item at index Count - 1 is reset; other items keep whatever colours they
            ' hold.
            Me.lvAnnotations.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvAnnotations.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        ' With an item selected, its Tag (a clsSelectedItem or Nothing) goes to the host; a click
        ' that leaves nothing selected raises nothing.
        If Me.lvAnnotations.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvAnnotations.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same pattern as lvAnnotations_Click: reset the last item's colours, then report the first
    ''' selected item's Tag if anything is selected.
    ''' </summary>
    Private Sub lvBoardOutlines_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBoardOutlines.Click
        Dim iCount As Integer

        iCount = Me.lvBoardOutlines.Items.Count
        If iCount > 0 Then
            Me.lvBoardOutlines.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvBoardOutlines.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvBoardOutlines.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvBoardOutlines.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern; with multiple selection, only SelectedItems(0) is reported.
    ''' </summary>
    Private Sub lvComponents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvComponents.Click
        Dim iCount As Integer

        iCount = Me.lvComponents.Items.Count
        If iCount > 0 Then
            Me.lvComponents.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvComponents.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvComponents.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvComponents.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvFilledAreas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFilledAreas.Click
        Dim iCount As Integer

        iCount = Me.lvFilledAreas.Items.Count
        If iCount > 0 Then
            Me.lvFilledAreas.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvFilledAreas.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvFilledAreas.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvFilledAreas.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvLayers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvLayers.Click
        Dim iCount As Integer

        iCount = Me.lvLayers.Items.Count
        If iCount > 0 Then
            Me.lvLayers.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvLayers.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvLayers.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvLayers.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvNonPlated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvNonPlated.Click
        Dim iCount As Integer

        iCount = Me.lvNonPlated.Items.Count
        If iCount > 0 Then
            Me.lvNonPlated.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvNonPlated.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvNonPlated.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvNonPlated.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvOutlines_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvOutlines.Click
        Dim iCount As Integer

        iCount = Me.lvOutlines.Items.Count
        If iCount > 0 Then
            Me.lvOutlines.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvOutlines.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvOutlines.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvOutlines.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvPads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPads.Click
        Dim iCount As Integer

        iCount = Me.lvPads.Items.Count
        If iCount > 0 Then
            Me.lvPads.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvPads.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvPads.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvPads.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvPlated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPlated.Click
        Dim iCount As Integer

        iCount = Me.lvPlated.Items.Count
        If iCount > 0 Then
            Me.lvPlated.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvPlated.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvPlated.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvPlated.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvTraces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvTraces.Click
        Dim iCount As Integer

        iCount = Me.lvTraces.Items.Count
        If iCount > 0 Then
            Me.lvTraces.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvTraces.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvTraces.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvTraces.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub

    ''' <summary>
    ''' Same reset-then-report pattern as the other click handlers.
    ''' </summary>
    Private Sub lvVias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvVias.Click
        Dim iCount As Integer

        iCount = Me.lvVias.Items.Count
        If iCount > 0 Then
            Me.lvVias.Items.Item(iCount - 1).ForeColor = Me.lvForeColour
            Me.lvVias.Items.Item(iCount - 1).BackColor = Me.lvBackColour
        End If
        If Me.lvVias.SelectedItems.Count > 0 Then RaiseEvent SelectComponent(CType(Me.lvVias.SelectedItems.Item(0).Tag, cwUDTDEF.clsSelectedItem))
    End Sub
#End Region

#Region "Column sorting"
    ''' <summary>
    ''' Each ColumnClick handler passes its own list view and the clicked column index to
    ''' SortColumns, so the order rules live in one place.
    ''' </summary>
    Private Sub lvBoardOutlines_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvBoardOutlines.ColumnClick
        SortColumns(Me.lvBoardOutlines, e.Column)
    End Sub

    Private Sub lvAnnotations_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvAnnotations.ColumnClick
        SortColumns(Me.lvAnnotations, e.Column)
    End Sub

    Private Sub lvComponents_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvComponents.ColumnClick
        SortColumns(Me.lvComponents, e.Column)
    End Sub

    Private Sub lvFilledAreas_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFilledAreas.ColumnClick
        SortColumns(Me.lvFilledAreas, e.Column)
    End Sub

    Private Sub lvLayers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvLayers.ColumnClick
        SortColumns(Me.lvLayers, e.Column)
    End Sub

    Private Sub lvNonPlated_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvNonPlated.ColumnClick
        SortColumns(Me.lvNonPlated, e.Column)
    End Sub

    Private Sub lvOutlines_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvOutlines.ColumnClick
        SortColumns(Me.lvOutlines, e.Column)
    End Sub

    Private Sub lvPads_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvPads.ColumnClick
        SortColumns(Me.lvPads, e.Column)
    End Sub

    Private Sub lvPlated_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvPlated.ColumnClick
        SortColumns(Me.lvPlated, e.Column)
    End Sub

    Private Sub lvTraces_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvTraces.ColumnClick
        SortColumns(Me.lvTraces, e.Column)
    End Sub

    Private Sub lvVias_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvVias.ColumnClick
        SortColumns(Me.lvVias, e.Column)
    End Sub

    ''' <summary>
    ''' Works out the order from the shared SortingColumn and SortAscending fields, then sorts the
    ''' list once. Example: the first click on column A sorts ascending and sets SortAscending
    ''' False. A second click on A sorts descending and sets it True. A third sorts ascending again.
    ''' </summary>
    Private Sub SortColumns(ByRef ListViewToSort As ListView, ByVal ColumnToSort As Integer)
        ' Get the new sorting column.
        Dim new_sorting_column As System.Windows.Forms.ColumnHeader
        Dim sort_order As System.Windows.Forms.SortOrder

        ' A hidden list view ignores the click entirely; neither the shared column nor the toggle
        ' state changes.
        If ListViewToSort.Visible Then
            new_sorting_column = ListViewToSort.Columns(ColumnToSort)

            ' On the very first sort, SortAscending is left untouched, so its initial False makes
            ' the next click on the same column descend.
            If SortingColumn Is Nothing Then
                sort_order = System.Windows.Forms.SortOrder.Ascending
            ElseIf new_sorting_column.Equals(SortingColumn) Then
                ' Same column. Switch the sort order.
                If (SortAscending) Then
                    sort_order = System.Windows.Forms.SortOrder.Ascending
                    SortAscending = False
                Else
                    sort_order = System.Windows.Forms.SortOrder.Descending
                    SortAscending = True
                End If
            Else
                ' New column. Sort ascending.
                sort_order = System.Windows.Forms.SortOrder.Ascending
                SortAscending = False
            End If

            ' Save the new sorting column.
            SortingColumn = new_sorting_column

            ' Sort.
            ListViewToSort.ListViewItemSorter = New ListViewCompare(ColumnToSort, sort_order, "")
            ListViewToSort.Sort()
            ' Clearing the sorter straight after Sort keeps this comparer from staying attached to
            ' the list view beyond this one sort.
            ListViewToSort.ListViewItemSorter = Nothing

        End If
    End Sub

#End Region

End Class

''' <summary>
''' IComparer used by SortColumns to order ListViewItems by the text of one column, flipped for
''' descending order.
''' </summary>
Friend Class ListViewCompare
    Implements IComparer

    ' Compares by an indicated column and sort order.
    Private m_ColumnNumber As Integer
    ''' <summary>
    ''' Ascending keeps the natural order of each comparison; any other value reverses it by
    ''' swapping the operands or the signs.
    ''' </summary>
    Private m_SortOrder As SortOrder

    ''' <summary>
    ''' Type code that selects the comparison rules in Compare; codes not listed there get the plain
    ''' text comparison.
    ''' </summary>
    Private m_CurrentTypeDisplayed As String

    ' Initialize.
    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder, ByVal CurrentTypeDisplayed As String)
        ' The column index may exceed an item's sub-item count; Compare treats such cells as empty
        ' text.
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
        m_CurrentTypeDisplayed = CurrentTypeDisplayed
    End Sub

    ' Compare the items in the appropriate column
    ' for objects x and y.
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim item_x As ListViewItem = DirectCast(x, ListViewItem)
        Dim item_y As ListViewItem = DirectCast(y, ListViewItem)

        ' Get the sub-item values.
        Try

            Dim string_x As String
            ' A row without this column compares as an empty string, which String.Compare puts
            ' before any non-empty text when ascending.
            If item_x.SubItems.Count <= m_ColumnNumber Then
                string_x = ""
            Else
                string_x = item_x.SubItems(m_ColumnNumber).Text
            End If

            Dim string_y As String
            If item_y.SubItems.Count <= m_ColumnNumber Then
                string_y = ""
            Else
                string_y = item_y.SubItems(m_ColumnNumber).Text
            End If

            ' Under "CI", "CK" and "OO", column 3 is compared as numbers. Example: "10" against
            ' "9" gives 10 > 9, so ascending returns 1 and "9" comes first, whereas String.Compare
            ' would put "10" first.
            Select Case Me.m_CurrentTypeDisplayed
                Case "CI", "CK", "OO"
                    '---Compare them.
                    If m_ColumnNumber = 3 Then
                        Dim dValueX, dValueY As Double
                        ' CDbl throws on text it cannot convert, such as an empty cell; the Catch
                        ' below then ends the function without a Return, so Compare yields 0.
                        dValueX = CDbl(string_x)
                        dValueY = CDbl(string_y)
                        If m_SortOrder = SortOrder.Ascending Then
                            If dValueX > dValueY Then
                                Return 1
                            Else
                                Return -1
                            End If
                        Else
                            If dValueX > dValueY Then
                                Return -1
                            Else
                                Return 1
                            End If
                        End If
                    Else
                        '---Then a_ Simple compare if column is not #3.
                        If m_SortOrder = SortOrder.Ascending Then
                            ' String.Compare here is the default culture-sensitive, case-sensitive
                            ' comparison; descending just swaps the operands.
                            Return String.Compare(string_x, string_y)
                        Else
                            Return String.Compare(string_y, string_x)
                        End If
                    End If
                ' Under "CO", "NH" and "PH", column 0 is read as a letter prefix plus a number, so
                ' labels like R3 and R12 order by their numeric part.
                Case "CO", "NH", "PH"
                    '---Simple Compare.
                    If m_ColumnNumber = 0 Then
                        Dim iValueX, iValueY As Integer

                        ' The pattern takes everything from the first digit to the end. Example:
                        ' "R12" gives "12" and "R3" gives "3".
                        iValueX = CInt(System.Text.RegularExpressions.Regex.Match(string_x, "[0-9].*").Value)
                        iValueY = CInt(System.Text.RegularExpressions.Regex.Match(string_y, "[0-9].*").Value)

                        ' Prefixes are compared without regard to case. Example: "R12" and "r3"
                        ' both reduce to "R", so they are ordered by 12 against 3 rather than as
                        ' text.
                        If GetNonNumericPortion(string_x).ToUpper = GetNonNumericPortion(string_y).ToUpper Then
                            '---Same initial letter
                            If m_SortOrder = SortOrder.Ascending Then
                                If iValueX > iValueY Then
                                    Return 1
                                Else
                                    Return -1
                                End If
                            Else
                                If iValueX > iValueY Then
                                    Return -1
                                Else
                                    Return 1
                                End If
                            End If
                        Else
                            '---diff initial letter
                            If m_SortOrder = SortOrder.Ascending Then
                                ' With different prefixes the whole texts are compared. Example:
                                ' "C5" against "R2" puts "C5" first when ascending.
                                Return String.Compare(string_x, string_y)
                            Else
                                Return String.Compare(string_y, string_x)
                            End If
                        End If
                    Else
                        If m_SortOrder = SortOrder.Ascending Then
                            Return String.Compare(string_x, string_y)
                        Else
                            Return String.Compare(string_y, string_x)
                        End If
                    End If
                Case Else
                    ' Every other type code, including the empty one SortColumns passes, compares
                    ' the column as plain text.
                    If m_SortOrder = SortOrder.Ascending Then
                        Return String.Compare(string_x, string_y)
                    Else
                        Return String.Compare(string_y, string_x)
                    End If
            End Select

        Catch ex As Exception
            ' object is not a ListViewItem
        End Try

    End Function

    ''' <summary>
    ''' Strips trailing digits only. Example: "R12" becomes "R", while "U1A" stays "U1A" because it
    ''' ends in a letter. Compare uses the result as the prefix of a label.
    ''' </summary>
    Private Function GetNonNumericPortion(ByVal s As String) As String
        ' Holds the ten digit characters handed to TrimEnd; their order in the array does not
        ' matter.
        Dim ToTrim(9) As Char

        ToTrim(0) = "1"c
        ToTrim(1) = "2"c
        ToTrim(2) = "3"c
        ToTrim(3) = "4"c
        ToTrim(4) = "5"c
        ToTrim(5) = "6"c
        ToTrim(6) = "7"c
        ToTrim(7) = "8"c
        ToTrim(8) = "9"c
        ToTrim(9) = "0"c
        Return s.TrimEnd(ToTrim)
    End Function

End Class
