''' <summary>
''' Returns the PtHeel curve; PtHeelSetter assigns the same property.
''' </summary>
Friend NotInheritable Class PtHeelGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.PtHeel
    End Function
End Class
