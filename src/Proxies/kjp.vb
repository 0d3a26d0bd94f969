''' <summary>
''' Sets the Last's DATl to the supplied angular dimension, replacing the old one.
''' </summary>
Friend NotInheritable Class kjp
    Friend Shared Sub appe(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DATl = value
    End Sub
End Class
