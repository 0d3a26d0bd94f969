''' <summary>
''' Stores a LinearDimension into DCASTCmpCPp on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension5Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmpCPp = value
    End Sub
End Class
