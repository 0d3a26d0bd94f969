''' <summary>
''' Assigns the given curve to the Insert's DA1CSm4, replacing whatever it held.
''' </summary>
Friend NotInheritable Class AltNotchEdgeSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.Curve)
        o.DA1CSm4 = value
    End Sub
End Class
