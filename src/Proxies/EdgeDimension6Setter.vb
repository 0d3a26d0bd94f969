''' <summary>
''' Stores a LinearDimension into DCASTCmpCPa on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension6Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmpCPa = value
    End Sub
End Class
