''' <summary>
''' Despite the class name, returns the plug-in's BackLine, which MedialLineSetter writes.
''' </summary>
Friend NotInheritable Class MedialLineGetter
    Friend Shared Function GetLine(p As BrariRex.BrariRexPlugIn) As Rhino.Geometry.Line
        Return p.BackLine
    End Function
End Class
