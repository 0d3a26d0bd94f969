''' <summary>
''' Returns the CHps NurbsCurve held by the given Last.
''' </summary>
Friend NotInheritable Class SecondaryCurveLookup
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHps
    End Function
End Class
