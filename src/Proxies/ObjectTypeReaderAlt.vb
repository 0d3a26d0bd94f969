''' <summary>
''' Returns the Bottom's BackEdgeShapeByNumber as a Double, despite the class and method names.
''' </summary>
Friend NotInheritable Class ObjectTypeReaderAlt
    Friend Shared Function GetKind(b As Bottom) As Double
        Return b.BackEdgeShapeByNumber
    End Function
End Class
