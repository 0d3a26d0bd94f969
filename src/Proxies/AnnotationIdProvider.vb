''' <summary>
''' GetValue and [Get] both return the Insert's SandalBottomProfile NURBS curve; the brackets let
''' the keyword Get serve as a method name.
''' </summary>
Friend NotInheritable Class AnnotationIdProvider
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomProfile
    End Function
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomProfile
    End Function
End Class
