Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text

''' <summary>
''' Texts of the user interface by number. Each language has a data file Strings\&lt;n&gt;.txt,
''' embedded in this assembly, with one "id TAB text" line per string. 0 is English.
''' </summary>
Public Class clsLanguage

   Private Const EnglishLanguage As Integer = 0

   ' One table per language, read from its file the first time it is needed.
   Private Shared ReadOnly Tables As New Dictionary(Of Integer, Dictionary(Of Integer, String))
   Private Shared ReadOnly TablesLock As New Object

   Public Shared Property CurrentLanguage As Integer

   ''' <summary>
   ''' Returns text id in the current language, with args put into its {0}, {1}, ... placeholders.
   ''' An id missing from the current language comes from English, and an id missing everywhere
   ''' gives an empty String.
   ''' </summary>
   Public Shared Function langStr(ByVal id As Integer, ByVal ParamArray args As Object()) As String

      Dim text As String = Nothing
      If Not GetTable(CurrentLanguage).TryGetValue(id, text) Then
         If Not GetTable(EnglishLanguage).TryGetValue(id, text) Then
            Return ""
         End If
      End If

      If args Is Nothing OrElse args.Length = 0 Then
         Return text
      End If

      Try
         Return String.Format(CultureInfo.CurrentCulture, text, args)
      Catch ex As FormatException
         ' A text whose placeholders do not fit the arguments is shown as it is.
         Return text
      End Try

   End Function

   ''' <summary>
   ''' The table of a language. A language without a file gets an empty table, so its lookups
   ''' fall back to English.
   ''' </summary>
   Private Shared Function GetTable(ByVal language As Integer) As Dictionary(Of Integer, String)

      SyncLock TablesLock
         Dim table As Dictionary(Of Integer, String) = Nothing
         If Not Tables.TryGetValue(language, table) Then
            table = LoadTable(language)
            Tables(language) = table
         End If
         Return table
      End SyncLock

   End Function

   Private Shared Function LoadTable(ByVal language As Integer) As Dictionary(Of Integer, String)

      Dim table As New Dictionary(Of Integer, String)
      Dim resourceName As String = "cwLanguage.Strings." & language.ToString(CultureInfo.InvariantCulture) & ".txt"

      Using data As Stream = GetType(clsLanguage).Assembly.GetManifestResourceStream(resourceName)
         If data Is Nothing Then
            Return table
         End If
         Using reader As New StreamReader(data, Encoding.UTF8)
            Dim line As String = reader.ReadLine()
            Do While line IsNot Nothing
               ' Lines without a tab or without a number before it are skipped.
               Dim tab As Integer = line.IndexOf(ControlChars.Tab)
               Dim id As Integer
               If tab > 0 AndAlso Integer.TryParse(line.Substring(0, tab).Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture, id) Then
                  table(id) = line.Substring(tab + 1)
               End If
               line = reader.ReadLine()
            Loop
         End Using
      End Using

      Return table

   End Function

End Class
