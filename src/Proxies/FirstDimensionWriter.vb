''' <summary>
''' Stores an angular dimension in a Last's DATlEnd, which FirstDimensionKeyResolver reads.
''' </summary>
Friend NotInheritable Class FirstDimensionWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DATlEnd = value
    End Sub
End Class
