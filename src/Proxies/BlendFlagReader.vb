''' <summary>
''' Reports the SnapComponentBodyBottomToSoleBottom flag of a Bottom as a Boolean.
''' </summary>
Friend NotInheritable Class BlendFlagReader
    Friend Shared Function IsEnabled(b As Bottom) As Boolean
        Return b.SnapComponentBodyBottomToSoleBottom
    End Function
End Class
