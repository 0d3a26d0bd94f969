''' <summary>
''' Replaces the Insert's LatArchNoTop curve with the given NurbsCurve.
''' </summary>
Friend NotInheritable Class LatArchNoTopSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.LatArchNoTop = value
    End Sub
End Class
