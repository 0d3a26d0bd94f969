''' <summary>
''' Returns the Insert's TLocalPlane as a Rhino plane value.
''' </summary>
Friend NotInheritable Class MirroredRibbonOriginSource
    Friend Shared Function GetOrigin(o As Insert) As Rhino.Geometry.Plane
        Return o.TLocalPlane
    End Function
End Class
