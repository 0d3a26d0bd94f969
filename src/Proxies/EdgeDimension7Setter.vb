''' <summary>
''' Stores a LinearDimension into DCASTCmaCPp on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension7Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmaCPp = value
    End Sub
End Class
