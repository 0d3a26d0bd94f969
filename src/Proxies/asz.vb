Friend NotInheritable Class asz
    ''' <summary>
    ''' Returns System.Drawing's Color.Red on every call, since no input affects the result.
    ''' </summary>
    Friend Shared Function wik() As Color
        Return Color.Red
    End Function
End Class
