' The panels share one options object and one message loop, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the panel tests share: the example's sample data, the options they set, and an answer
''' to a modal message box.
''' </summary>
Public Module TestHelpers

   ''' <summary>
   ''' The latest revision of a fresh sample board, with the display units set first.
   ''' </summary>
   Public Function Sample(Optional ByVal thou As Boolean = False) As clsECADRevisions
      cwOPTDEF.clsOptions.Instance.DisplayUnits = If(thou, cwOPTDEF.clsOptions.SizeUnit_enum.Metric, cwOPTDEF.clsOptions.SizeUnit_enum.English)
      Return example.SampleData.BuildRevisions()
   End Function

   ''' <summary>
   ''' Clicks a control as the mouse would.
   ''' </summary>
   Public Sub Click(ByVal ctl As Control)
      GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctl, {EventArgs.Empty})
   End Sub

   ''' <summary>
   ''' Runs action; a modal dialog it opens is answered with result. Returns the dialog's text,
   ''' or Nothing when none opened.
   ''' </summary>
   Public Function Answer(ByVal result As DialogResult, ByVal action As Action) As String
      Dim strText As String = Nothing
      Dim tmr As New Timer With {.Interval = 50}
      AddHandler tmr.Tick, Sub()
                              For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                 If frm.Modal Then
                                    strText = String.Join(" ", frm.Controls.Cast(Of Control).Select(Function(c) c.Text)) & " " & frm.Text
                                    tmr.Stop()
                                    frm.DialogResult = result
                                 End If
                              Next
                           End Sub
      tmr.Start()
      action()
      tmr.Stop()
      tmr.Dispose()
      Return strText
   End Function
End Module
