Friend NotInheritable Class bda
    ''' <summary>
    ''' Returns the Foot object's InstepGirth value; dkb is the matching setter.
    ''' </summary>
    Friend Shared Function xcm(foot As Foot) As Double
        Return foot.InstepGirth
    End Function
End Class
