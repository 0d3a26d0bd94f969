Friend NotInheritable Class FlagReader
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.TwistLastForefootWhenTwistingOrthotic
    End Function
End Class
