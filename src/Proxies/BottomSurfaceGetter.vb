Friend NotInheritable Class BottomSurfaceGetter
    ''' <summary>
    ''' Returns BodyMainSubD as a SubD, though the class is named as a surface getter.
    ''' </summary>
    Friend Shared Function GetSurface(o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
End Class
