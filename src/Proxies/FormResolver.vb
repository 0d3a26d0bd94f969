''' <summary>
''' GetOptionsButton, GetOwner and awnx all return the same ActionButton2 of the given
''' BrariRexPanel, so callers can use any of them interchangeably.
''' </summary>
Friend NotInheritable Class FormResolver
    Friend Shared Function GetOptionsButton(p As BrariRexPanel) As Button
        Return p.ActionButton2
    End Function
    Friend Shared Function GetOwner(p As BrariRexPanel) As Button
        Return p.ActionButton2
    End Function
    Friend Shared Function awnx(p As BrariRexPanel) As Button
        Return p.ActionButton2
    End Function
End Class

