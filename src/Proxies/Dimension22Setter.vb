''' <summary>
''' Stores a LinearDimension into DCAplCPa, read back by Dimension22Getter.
''' </summary>
Friend NotInheritable Class Dimension22Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAplCPa = value
    End Sub
End Class
