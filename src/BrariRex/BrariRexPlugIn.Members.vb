' Members of BrariRexPlugIn that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    ' Part #43: MaterialThicknesses reads and saves the active bottom, insert and last under these names
    Public Property Last As Last
        Get
            Return LastActive
        End Get
        Set(value As Last)
            LastActive = value
        End Set
    End Property
    Public Property Bottom As Bottom
        Get
            Return BottomActive
        End Get
        Set(value As Bottom)
            BottomActive = value
        End Set
    End Property
    Public Property Insert As Insert
        Get
            Return InsertActive
        End Get
        Set(value As Insert)
            InsertActive = value
        End Set
    End Property
End Class
End Namespace
