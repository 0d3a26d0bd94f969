''' <summary>
''' Returns the plug-in's FrontLine, the property that LateralLineSetter writes.
''' </summary>
Friend NotInheritable Class LateralLineGetter
    Friend Shared Function GetLine(p As BrariRex.BrariRexPlugIn) As Rhino.Geometry.Line
        Return p.FrontLine
    End Function
End Class
