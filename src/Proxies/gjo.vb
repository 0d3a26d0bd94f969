''' <summary>
''' Stores the given curve in the Insert's DMlCSl1, replacing whatever it held.
''' </summary>
Friend NotInheritable Class gjo
    Friend Shared Sub ahpe(o As Insert, value As Rhino.Geometry.Curve)
        o.DMlCSl1 = value
    End Sub
End Class
