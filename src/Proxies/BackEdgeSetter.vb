''' <summary>
''' Stores a curve in a Last's DCASTCmp3, replacing the curve it held; BaseEdgeSetter fills
''' DCASTCmp1.
''' </summary>
Friend NotInheritable Class BackEdgeSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.Curve)
        o.DCASTCmp3 = value
    End Sub
End Class
