''' <summary>
''' Replaces the plug-in's FlattenedInsole curve; InsoleCurveGetter reads it back.
''' </summary>
Friend NotInheritable Class InsoleCurveSetter
    Friend Shared Sub SetCurve(p As BrariRex.BrariRexPlugIn, value As Rhino.Geometry.Curve)
        p.FlattenedInsole = value
    End Sub
End Class
