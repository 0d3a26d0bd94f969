''' <summary>
''' Eleven methods, from Check and HasObject through IsValid and tiu, each return the Last's
''' MorphCreditUsed and nothing else. Opposite-sounding names therefore agree every time. For
''' example, when MorphCreditUsed is True, IsValid, IsEmpty and IsMissing all return True together.
''' A caller should read any of these as MorphCreditUsed rather than by its name. Replacing one
''' method with another never changes behaviour, because no method adds a check, negation or default
''' of its own. Each call reads the property again.
''' </summary>
Friend NotInheritable Class ObjectTypeChecks
    Friend Shared Function Check(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function HasObject(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function HasTemplate(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function Invoke(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function IsEmpty(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function IsLastValid(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function IsMissing(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function IsSet(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function IsSupported(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function IsValid(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
    Friend Shared Function tiu(last As Last) As Boolean
        Return last.MorphCreditUsed
    End Function
End Class

