''' <summary>
''' Returns the plug-in's FlattenedBallLine; Line is a structure, so callers get a copy.
''' </summary>
Friend NotInheritable Class CenterLineGetter
    Friend Shared Function GetLine(p As BrariRex.BrariRexPlugIn) As Rhino.Geometry.Line
        Return p.FlattenedBallLine
    End Function
End Class
