Friend NotInheritable Class BottomSubDCheck
    ''' <summary>
    ''' Returns the MakeSubdD flag, which BottomFlag3Setter writes.
    ''' </summary>
    Friend Shared Function IsSubD(b As Bottom) As Boolean
        Return b.MakeSubdD
    End Function
End Class
