''' <summary>
''' Returns the Insert's InsertTopSubD SubD directly, so callers share that object.
''' </summary>
Friend NotInheritable Class ng
    Friend Shared Function txl(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
