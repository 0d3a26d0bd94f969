''' <summary>
''' Assigns the curve to the Insert's MedialSutureLine, which MedialSutureLineGetter reads.
''' </summary>
Friend NotInheritable Class MedialSutureLineSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.MedialSutureLine = value
    End Sub
End Class
