''' <summary>
''' Returns the IsLeft flag of a Last from every one of its eight functions, whatever the name; none
''' examines curve geometry. A caller choosing IsValid or IsFlipped gets exactly the same True or
''' False as one choosing IsLeft, so replacing one call with another never changes behavior.
''' </summary>
Friend NotInheritable Class CurveAnalyzer
    Friend Shared Function IsClockwise(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function uzd(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function IsSet(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function IsLeft(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function IsReversed(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function Evaluate(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function IsValid(last As Last) As Boolean
        Return last.IsLeft
    End Function
    Friend Shared Function IsFlipped(last As Last) As Boolean
        Return last.IsLeft
    End Function
End Class
