''' <summary>
''' Returns the Insert's LatHeelNoTop curve; LatHeelNoTopSetter writes the same property.
''' </summary>
Friend NotInheritable Class LatHeelNoTopGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LatHeelNoTop
    End Function
End Class
