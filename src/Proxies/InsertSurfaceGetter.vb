''' <summary>
''' Returns an Insert's InsertTopSubD as a SubD.
''' </summary>
Friend NotInheritable Class InsertSurfaceGetter
    Friend Shared Function GetSurface(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
