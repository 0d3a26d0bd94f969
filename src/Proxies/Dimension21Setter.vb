''' <summary>
''' Stores a LinearDimension into DCAplCPp; Dimension21Getter reads it back.
''' </summary>
Friend NotInheritable Class Dimension21Setter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAplCPp = value
    End Sub
End Class
