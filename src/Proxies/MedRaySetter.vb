''' <summary>
''' Assigns the curve to the Insert's MedRay, which MedRayGetter reads.
''' </summary>
Friend NotInheritable Class MedRaySetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.MedRay = value
    End Sub
End Class
