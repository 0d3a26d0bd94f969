''' <summary>
''' Assigns the given curve to the last's DCASTCma1 property.
''' </summary>
Friend NotInheritable Class UpperBaseEdgeSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.Curve)
        o.DCASTCma1 = value
    End Sub
End Class
