''' <summary>
''' Stores a curve in a Last's DCASTCmp1, replacing the curve it held; BackEdgeSetter fills
''' DCASTCmp3.
''' </summary>
Friend NotInheritable Class BaseEdgeSetter
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.Curve)
        o.DCASTCmp1 = value
    End Sub
End Class
