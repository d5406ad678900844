''' <summary>
''' One revision of the board as exchanged between ECAD and MCAD.
''' </summary>
Public Class clsRevision
   Public Enum RevisionOwner
      ECAD
      MCAD
   End Enum

   Public Enum RevisionStatus
      PENDING
      ACCEPTED
      REJECTED
   End Enum

   ''' <summary>
   ''' Backs objECAD, and is set only through that property, so the model is linked whenever one is
   ''' assigned.
   ''' </summary>
   Private objModel As clsUDTDEF
   Public Owner As RevisionOwner
   Public Timestamp As Date
   Public Status As RevisionStatus
   Public synchronised As Boolean
   Public EDMDChangedBy As String = ""
   Public EDMDChangeFile As String = ""
   Public EDMDChangeSystem As String = ""
   Public EDMDResponseBy As String = ""
   Public EDMDResponseFile As String = ""
   Public EDMDResponseSystem As String = ""
   ''' <summary>
   ''' Nothing while no response has come.
   ''' </summary>
   Public EDMDResponseDate As Date

   ''' <summary>
   ''' The revision's model; setting it links the model's items to its layer stack.
   ''' </summary>
   Public Property objECAD As clsUDTDEF
      Get
         Return objModel
      End Get
      Set(ByVal value As clsUDTDEF)
         objModel = value
         ' Link is called after the field is set, and again each time the same model is
         ' reassigned. Assigning Nothing leaves the previous model's links as they were.
         If value IsNot Nothing Then value.Link()
      End Set
   End Property

   Public Function GetRevisionStatus() As RevisionStatus
      Return Status
   End Function
End Class

''' <summary>
''' A selection record: the item kind (nodeType), the revision (below 2 the latest, n the
''' Revisions(n - 2)), and the 1-based item, instance and extrusion numbers.
''' </summary>
Public Class clsSelectedItem
   ''' <summary>
   ''' Each number is 1-based, because the ReturnAs methods take one away before indexing; 0 leads
   ''' to index -1 and an out-of-range error.
   ''' </summary>
   Public nodeType As String = ""
   Public revisionID As Integer
   Public cptID As Integer
   Public instID As Integer
   Public extrudeID As Integer
End Class

''' <summary>
''' A board file's revisions, the latest first among them, and the items selected in them.
''' </summary>
Public Class clsECADRevisions
   Public Enum eSourceFormat
      NATIVE
      IDF2
      IDF3
      IDF4
      PADS
      ODB2DELIMITED
      ODB2FIXEDWIDTH
      ODBPLUSPLUS
   End Enum

   Public BoardFileVersion As Integer
   Public SourceAppVendor As String = ""
   Public SourceAppName As String = ""
   Public SourceAppVersion As String = ""
   Public SourceFormat As eSourceFormat
   Public BoardName As String = ""
   Public FileType As String = ""
   Public latest As New clsRevision
   Public Revisions As clsRevision() = {}
   Public selectedItems As clsSelectedItem() = {}

   Public ReadOnly Property nSelectedItems As Integer
      Get
         Return selectedItems.Length
      End Get
   End Property

   Public ReadOnly Property objECAD As clsUDTDEF
      Get
         Return latest.objECAD
      End Get
   End Property

   Private Function BoardOf(ByVal item As clsSelectedItem) As clsBoard
      ' Every look-up uses the first board of the chosen model.
      Return ModelOf(item).Boards(0)
   End Function

   Private Function ModelOf(ByVal item As clsSelectedItem) As clsUDTDEF
      ' Any revisionID below 2, including 0 and negative values, selects the latest revision.
      ' Example: revisionID 3 gives Revisions(1).
      If item.revisionID < 2 Then Return latest.objECAD
      Return Revisions(item.revisionID - 2).objECAD
   End Function

   Public Function ReturnAsHole(ByVal item As clsSelectedItem) As clsHole
      ' Only nodeType "NH" reads the non-plated holes; any other node type reads the plated ones.
      If item.nodeType = "NH" Then Return BoardOf(item).NonPlatedHoles(item.cptID - 1)
      Return BoardOf(item).PlatedHoles(item.cptID - 1)
   End Function

   Public Function ReturnAsComponentInstance(ByVal item As clsSelectedItem) As clsInstance
      ' Both numbers are 1-based. Example: cptID 2 and instID 1 give Components(1).Instances(0).
      Return BoardOf(item).Components(item.cptID - 1).Instances(item.instID - 1)
   End Function

   Public Function ReturnAsAnnotation(ByVal item As clsSelectedItem) As clsNote
      Return BoardOf(item).Notes(item.cptID - 1)
   End Function

   Public Function ReturnAsKeepout(ByVal item As clsSelectedItem) As clsKeepout
      ' nodeType is handed to KeepoutsOfType to pick the list, and cptID indexes the list it
      ' returns.
      Return BoardOf(item).KeepoutsOfType(item.nodeType)(item.cptID - 1)
   End Function

   Public Function ReturnAsPad(ByVal item As clsSelectedItem) As clsPad
      Return BoardOf(item).Pads(item.cptID - 1)
   End Function

   Public Function ReturnAsFilledArea(ByVal item As clsSelectedItem) As clsFilledArea
      Return BoardOf(item).FilledAreas(item.cptID - 1)
   End Function

   Public Function ReturnAsVia(ByVal item As clsSelectedItem) As clsVia
      Return BoardOf(item).Vias(item.cptID - 1)
   End Function

   Public Function ReturnAsTrace(ByVal item As clsSelectedItem) As clsTrace
      Return BoardOf(item).Traces(item.cptID - 1)
   End Function

   Public Function ReturnAsLayer(ByVal item As clsSelectedItem) As clsLayer
      ' Layers belong to the model rather than the board, so this goes through ModelOf and not
      ' BoardOf.
      Return ModelOf(item).Layers(item.cptID - 1)
   End Function
End Class
