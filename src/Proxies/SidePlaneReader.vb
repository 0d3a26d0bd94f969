''' <summary>
''' Each class reads one local Plane from an Insert and shares its number with the SidePlaneWriter
''' that stores the same plane: 1 HContact, 3 A1, 5 A3, 6 Ml, 7 Mm and 8 T. Plane is a RhinoCommon
''' structure, so the result is a copy, and moving its origin changes nothing on the Insert until
''' the copy is written back through the matching writer.
''' </summary>
Friend NotInheritable Class SidePlaneReader1
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.HContactLocalPlane
    End Function
End Class
Friend NotInheritable Class SidePlaneReader3
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.A1LocalPlane
    End Function
End Class
Friend NotInheritable Class SidePlaneReader5
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.A3LocalPlane
    End Function
End Class
Friend NotInheritable Class SidePlaneReader6
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.MlLocalPlane
    End Function
End Class
Friend NotInheritable Class SidePlaneReader7
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.MmLocalPlane
    End Function
End Class
Friend NotInheritable Class SidePlaneReader8
    Friend Shared Function GetPlane(o As Insert) As Rhino.Geometry.Plane
        Return o.TLocalPlane
    End Function
End Class
