''' <summary>
''' Stores a LinearDimension into DCASTCmaCPa on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EdgeDimension8Setter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCASTCmaCPa = value
    End Sub
End Class
