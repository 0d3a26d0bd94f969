''' <summary>
''' Returns the PtM5 curve; PtM5Setter assigns the same property.
''' </summary>
Friend NotInheritable Class PtM5Getter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.PtM5
    End Function
End Class
