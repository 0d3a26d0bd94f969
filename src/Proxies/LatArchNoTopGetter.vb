''' <summary>
''' Returns the Insert's LatArchNoTop curve; LatArchNoTopSetter writes the same property.
''' </summary>
Friend NotInheritable Class LatArchNoTopGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.LatArchNoTop
    End Function
End Class
