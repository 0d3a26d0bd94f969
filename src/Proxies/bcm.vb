Friend NotInheritable Class bcm
    ''' <summary>
    ''' Returns the Foot object's ArchLength value; djp is the matching setter.
    ''' </summary>
    Friend Shared Function xbk(foot As Foot) As Double
        Return foot.ArchLength
    End Function
End Class
