''' <summary>
''' Returns the Insert's HallPt2 curve; HallPt2Setter writes this same property.
''' </summary>
Friend NotInheritable Class HallPt2Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HallPt2
    End Function
End Class
