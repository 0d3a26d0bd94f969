''' <summary>
''' Replaces the Insert's LatHeelNoTop curve with the given NurbsCurve.
''' </summary>
Friend NotInheritable Class LatHeelNoTopSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.LatHeelNoTop = value
    End Sub
End Class
