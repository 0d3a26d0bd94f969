''' <summary>
''' Invoke returns the Last's Boolean TwistLastForefootWhenTwistingOrthotic and does nothing more.
''' </summary>
Friend NotInheritable Class ExtraDimensionsFlag
    Friend Shared Function Invoke(o As Last) As Boolean
        Return o.TwistLastForefootWhenTwistingOrthotic
    End Function
End Class
