''' <summary>
''' Returns A3LocalPlane; Plane is a structure, so changes made to the result don't reach the
''' Insert.
''' </summary>
Friend NotInheritable Class RibbonOriginSource
    Friend Shared Function GetOrigin(o As Insert) As Rhino.Geometry.Plane
        Return o.A3LocalPlane
    End Function
End Class
