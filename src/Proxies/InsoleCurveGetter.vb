''' <summary>
''' Returns the plug-in's FlattenedInsole curve, which InsoleCurveSetter writes.
''' </summary>
Friend NotInheritable Class InsoleCurveGetter
    Friend Shared Function GetCurve(p As BrariRex.BrariRexPlugIn) As Rhino.Geometry.Curve
        Return p.FlattenedInsole
    End Function
End Class
