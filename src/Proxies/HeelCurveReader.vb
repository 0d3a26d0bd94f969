''' <summary>
''' Returns the Insert's HProfileCS curve; HeelCurveWriter writes this same property.
''' </summary>
Friend NotInheritable Class HeelCurveReader
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HProfileCS
    End Function
End Class
