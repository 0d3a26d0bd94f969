''' <summary>
''' Returns the IsLeft flag of a Last as a Boolean.
''' </summary>
Friend NotInheritable Class StateFlagReader
    Friend Shared Function Read(o As Last) As Boolean
        Return o.IsLeft
    End Function
End Class
