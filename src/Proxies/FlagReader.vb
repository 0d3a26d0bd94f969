''' <summary>
''' Read returns a Last's TwistLastForefootWhenTwistingOrthotic flag, while IsSet and IsEnabled both
''' return an Insert's IncludeInsert flag.
''' </summary>
Friend NotInheritable Class FlagReader
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.TwistLastForefootWhenTwistingOrthotic
    End Function
    Friend Shared Function IsSet(ByVal s As Insert) As Boolean
        Return s.IncludeInsert
    End Function
    Friend Shared Function IsEnabled(ByVal s As Insert) As Boolean
        Return s.IncludeInsert
    End Function
End Class
