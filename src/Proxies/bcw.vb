Friend NotInheritable Class bcw
    ''' <summary>
    ''' Returns the Foot object's HeelHeight value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function xce(foot As Foot) As Double
        Return foot.HeelHeight
    End Function
End Class
