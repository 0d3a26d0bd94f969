' Members of BrariRexPlugIn that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
   ' Part #41 (orthotics): the orthotic's pieces, the active ones
   Public ReadOnly Property Last As Last
      Get
         Return LastActive
      End Get
   End Property
   Public ReadOnly Property Bottom As Bottom
      Get
         Return BottomActive
      End Get
   End Property
   Public ReadOnly Property Insert As Insert
      Get
         Return InsertActive
      End Get
   End Property
   Public ReadOnly Property DocSettings As DocumentSettings
      Get
         Return CurrentDocumentSettings
      End Get
   End Property
   ' The insole's data (CreateInsole): the active insert, which holds the solid foot, the sole
   ' plate and the thickness.
   Public ReadOnly Property rvtInstance As Insert
      Get
         Return InsertActive
      End Get
   End Property
   Public ReadOnly Property InsoleSetting As Insert
      Get
         Return InsertActive
      End Get
   End Property
   ' The licence check and its message, the suspension and the mode, as CommandEvents names them.
   Public Function IsLicensed() As Boolean
      Return CheckLicense()
   End Function
   Public Sub ShowLicenseMessage()
      Preview()
   End Sub
   Public Sub SetActiveMode(value As Boolean)
      IsSuspended = value
   End Sub
   Public Property CurrentMode As String
   ' GazeAtLast hides or shows again the pieces it then adds as meshes and breps for its views:
   ' the bottom's objects, the last's (the trees are made from it) and the document's meshes.
   Public Sub ToggledBottom()
      ToggleObjects(RhinoDoc.ActiveDoc, BottomActive)
   End Sub
   Public Sub ToggledTrees(doc As RhinoDoc)
      ToggleObjects(doc, LastActive)
   End Sub
   Public Sub ToggledMeshes()
      Dim doc As RhinoDoc = RhinoDoc.ActiveDoc
      For Each obj As RhinoObject In doc.Objects.Where(Function(o) TypeOf o.Geometry Is Mesh).ToList()
         If Not obj.Visible Then doc.Objects.Show(obj, True) Else doc.Objects.Hide(obj, True)
      Next
   End Sub
   Private Shared Sub ToggleObjects(doc As RhinoDoc, owner As Object)
      If owner Is Nothing Then Return
      For Each prop As System.Reflection.PropertyInfo In owner.GetType().GetProperties().Where(Function(pi) pi.PropertyType Is GetType(Guid) AndAlso pi.GetIndexParameters().Length = 0)
         Dim obj As RhinoObject = doc.Objects.FindId(CType(prop.GetValue(owner), Guid))
         If obj Is Nothing Then Continue For
         If Not obj.Visible Then doc.Objects.Show(obj, True) Else doc.Objects.Hide(obj, True)
      Next
   End Sub
End Class
End Namespace
