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
End Class
End Namespace
