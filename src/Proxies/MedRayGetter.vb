''' <summary>
''' Returns the Insert's MedRay curve, the property MedRaySetter assigns.
''' </summary>
Friend NotInheritable Class MedRayGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MedRay
    End Function
End Class
