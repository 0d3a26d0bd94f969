Friend NotInheritable Class XScplaneSetter
    ''' <summary>
    ''' Sets the Last object's TwistLastForefootWhenTwistingOrthotic flag to the given Boolean
    ''' value.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.TwistLastForefootWhenTwistingOrthotic = value
    End Sub
End Class
