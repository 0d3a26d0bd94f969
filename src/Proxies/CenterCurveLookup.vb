''' <summary>
''' Returns the CCL curve of the given Last, typed as a NurbsCurve.
''' </summary>
Friend NotInheritable Class CenterCurveLookup
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CCL
    End Function
End Class
