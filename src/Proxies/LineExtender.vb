''' <summary>
''' Line is a structure and Line.Extend changes it in place, so ByRef is what lets the extension
''' reach the caller's line. The method returns the success flag from Extend.
''' </summary>
Friend NotInheritable Class LineExtender
    Friend Shared Function Extend(ByRef line As Rhino.Geometry.Line, ByVal startLength As Double, ByVal endLength As Double) As Boolean
        Return line.Extend(startLength, endLength)
    End Function
End Class
