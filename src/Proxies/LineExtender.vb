Friend NotInheritable Class LineExtender
    Friend Shared Function Extend(ByRef line As Rhino.Geometry.Line, ByVal startLength As Double, ByVal endLength As Double) As Boolean
        Return line.Extend(startLength, endLength)
    End Function
    Friend Shared Function wiq(ByRef line As Rhino.Geometry.Line, startLength As Double, endLength As Double) As Boolean
        Return line.Extend(startLength, endLength)
    End Function
End Class
