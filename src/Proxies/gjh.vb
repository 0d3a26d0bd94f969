''' <summary>
''' Assigns the given curve to the Insert's DMlCSm1; this member has no reader here.
''' </summary>
Friend NotInheritable Class gjh
    Friend Shared Sub ahoq(o As Insert, value As Rhino.Geometry.Curve)
        o.DMlCSm1 = value
    End Sub
End Class
