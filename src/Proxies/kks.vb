''' <summary>
''' Assigns the given angular dimension to the Last's DATmEnd, overwriting the prior one.
''' </summary>
Friend NotInheritable Class kks
    Friend Shared Sub aprk(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DATmEnd = value
    End Sub
End Class
