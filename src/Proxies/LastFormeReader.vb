''' <summary>
''' HasForme reports IncludeChopToe from the Last, returning it unchanged.
''' </summary>
Friend NotInheritable Class LastFormeReader
    Friend Shared Function HasForme(l As Last) As Boolean
        Return l.IncludeChopToe
    End Function
End Class
