''' <summary>
''' Assigns the given curve to the last's DCASTCma3 property.
''' </summary>
Friend NotInheritable Class UpperBackEdgeSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.Curve)
        o.DCASTCma3 = value
    End Sub
End Class
