Friend NotInheritable Class bcs
    ''' <summary>
    ''' Returns the Foot object's LongHeelGirth value; ehg is the matching setter.
    ''' </summary>
    Friend Shared Function xbw(foot As Foot) As Double
        Return foot.LongHeelGirth
    End Function
End Class
