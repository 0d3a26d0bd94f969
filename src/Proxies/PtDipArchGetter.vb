''' <summary>
''' Returns the PtDipArch curve; PtDipArchSetter assigns the same property.
''' </summary>
Friend NotInheritable Class PtDipArchGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.PtDipArch
    End Function
End Class
