''' <summary>
''' Writes value into the plug-in's FlattenedBallLine, the line CenterLineGetter returns.
''' </summary>
Friend NotInheritable Class CenterLineSetter
    Friend Shared Sub SetLine(p As BrariRex.BrariRexPlugIn, value As Rhino.Geometry.Line)
        p.FlattenedBallLine = value
    End Sub
End Class
