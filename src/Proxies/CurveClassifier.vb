''' <summary>
''' Returns the IncludeAnkleSection flag of a Last from each of its thirteen functions; none
''' classifies a curve or tests mirroring, tucking or any other property its name suggests. Because
''' every function yields the same value, IsStandard and IsAlternate on the same Last give the same
''' answer rather than opposite ones.
''' </summary>
Friend NotInheritable Class CurveClassifier
    ''' <summary>
    ''' Changing IncludeAnkleSection on a Last flips the result of all thirteen functions at once.
    ''' </summary>
    Friend Shared Function Check(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function Classify(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function Invoke(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsAlternate(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsClassified(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsMatch(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsMirrored(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsMtp(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsStandard(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function IsTuck(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function Read(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
    Friend Shared Function tje(o As Last) As Boolean
        Return o.IncludeAnkleSection
    End Function
End Class
