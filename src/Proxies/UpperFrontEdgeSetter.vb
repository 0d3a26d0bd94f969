''' <summary>
''' Assigns the given curve to the last's DCASTCma2 property.
''' </summary>
Friend NotInheritable Class UpperFrontEdgeSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.Curve)
        o.DCASTCma2 = value
    End Sub
End Class
