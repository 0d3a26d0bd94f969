''' <summary>
''' Writes the given linear dimension into the Last's DPoffset property as given.
''' </summary>
Friend NotInheritable Class kjn
    Friend Shared Sub appa(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DPoffset = value
    End Sub
End Class
