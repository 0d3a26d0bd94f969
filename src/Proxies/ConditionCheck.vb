''' <summary>
''' Each of its five functions returns the given Last's IncludeSandal flag as it is, so for the same
''' Last they always agree, whichever name a caller uses.
''' </summary>
Friend NotInheritable Class ConditionCheck
    Friend Shared Function IsMet(l As Last) As Boolean
        Return l.IncludeSandal
    End Function
    Friend Shared Function Check(o As Last) As Boolean
        Return o.IncludeSandal
    End Function
    Friend Shared Function IsManual(o As Last) As Boolean
        Return o.IncludeSandal
    End Function
    Friend Shared Function adjm(o As Last) As Boolean
        Return o.IncludeSandal
    End Function
    Friend Shared Function Evaluate(l As Last) As Boolean
        Return l.IncludeSandal
    End Function
End Class
