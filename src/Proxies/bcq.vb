Friend NotInheritable Class bcq
    ''' <summary>
    ''' Returns the Foot object's AnkleGirth value; ehe is the matching setter.
    ''' </summary>
    Friend Shared Function xbs(foot As Foot) As Double
        Return foot.AnkleGirth
    End Function
End Class
