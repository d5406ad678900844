Public Class clsLanguage
   Public Shared Property CurrentLanguage As Integer
   Public Shared Function langStr(ByVal id As Integer, ByVal ParamArray args As Object()) As String
      Return id.ToString()
   End Function
End Class
