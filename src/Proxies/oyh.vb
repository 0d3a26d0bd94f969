''' <summary>
''' Always gives the fixed colour Color.Blue, whatever the caller.
''' </summary>
Friend NotInheritable Class oyh
    Friend Shared Function aysf() As Color
        Return Color.Blue
    End Function
End Class
