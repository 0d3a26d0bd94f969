''' <summary>
''' Returns the Insert's MedialSutureLine curve, which MedialSutureLineSetter sets.
''' </summary>
Friend NotInheritable Class MedialSutureLineGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MedialSutureLine
    End Function
End Class
