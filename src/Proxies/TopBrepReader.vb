''' <summary>
''' Returns the bottom's HeelTop brep; nothing is computed here.
''' </summary>
Friend NotInheritable Class TopBrepReader
    Friend Shared Function GetTopBrep(o As Bottom) As Rhino.Geometry.Brep
        Return o.HeelTop
    End Function
End Class
