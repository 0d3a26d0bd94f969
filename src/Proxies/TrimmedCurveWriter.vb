''' <summary>
''' Assigns the given NURBS curve to the insert's SandalBottomProfile property.
''' </summary>
Friend NotInheritable Class TrimmedCurveWriter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.SandalBottomProfile = value
    End Sub
End Class
