''' <summary>
''' Returns the Ltnarch curve of the Insert, which LtnarchSetter sets.
''' </summary>
Friend NotInheritable Class LtnarchGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.Ltnarch
    End Function
End Class
