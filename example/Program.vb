Module Program
   ''' <summary>
   ''' Starts the example. "--show NAME" opens that panel at once, e.g. --show Board.
   ''' </summary>
   <STAThread()>
   Sub Main(ByVal args As String())
      Application.EnableVisualStyles()
      Dim frmMain As New MainForm
      Dim nShow As Integer = Array.IndexOf(args, "--show")
      If nShow >= 0 AndAlso nShow < args.Length - 1 Then frmMain.ShowPanel(args(nShow + 1))
      Application.Run(frmMain)
   End Sub
End Module
