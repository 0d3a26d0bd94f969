''' <summary>
''' Replaces the Last's DCASTCmp2 with the given curve, dropping the reference it held before.
''' </summary>
Friend NotInheritable Class FrontEdgeSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.Curve)
        o.DCASTCmp2 = value
    End Sub
End Class
