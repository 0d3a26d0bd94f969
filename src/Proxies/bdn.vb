Friend NotInheritable Class bdn
    ''' <summary>
    ''' Returns the Foot object's Width value; eyi is the matching setter.
    ''' </summary>
    Friend Shared Function xdm(foot As Foot) As Double
        Return foot.Width
    End Function
End Class
