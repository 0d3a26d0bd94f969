' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.DocObjects: a grip's owner and location, its grips on and off.
Imports Rhino.Geometry

Namespace Rhino.DocObjects

    Public Partial Class GripObject
        Public Property OwnerId As Guid
        Public Property CurrentLocation As Point3d

        Public Sub Move(newLocation As Point3d)
            CurrentLocation = newLocation
        End Sub
    End Class

End Namespace

Namespace Rhino.DocObjects

    ' Grips of an object: the stand-in shows no grips, so an object's list of grips is empty and
    ' updating it leaves the object as it is.
    Partial Public Class RhinoObject
        Public Property GripsOn As Boolean

        Public Function GetGrips() As GripObject()
            Return New GripObject() {}
        End Function
    End Class

End Namespace

Namespace Rhino.DocObjects.Tables

    Partial Public Class ObjectTable
        Public Function GripUpdate(obj As RhinoObject, deleteOriginal As Boolean) As RhinoObject
            Return obj
        End Function
    End Class

End Namespace
