Friend NotInheritable Class bbf
    ''' <summary>
    ''' Returns the Last object's ManualFootPositioning flag as a Boolean.
    ''' </summary>
    Friend Shared Function wyw(last As Last) As Boolean
        Return last.ManualFootPositioning
    End Function
End Class
