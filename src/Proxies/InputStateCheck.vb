''' <summary>
''' Reports whether the given control currently has input focus by returning its Focused property.
''' </summary>
Friend NotInheritable Class InputStateCheck
    Friend Shared Function Check(c As Control) As Boolean
        Return c.Focused
    End Function
End Class
