''' <summary>
''' Reports the Last's Positioned flag as it is, without computing anything.
''' </summary>
Friend NotInheritable Class FormeOrientationCheck
    Friend Shared Function IsOriented(l As Last) As Boolean
        Return l.Positioned
    End Function
End Class
