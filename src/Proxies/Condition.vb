''' <summary>
''' Condition01 returns a Last's TrackingCreditUsed flag, and Condition02 returns its
''' HasBeenScultped flag.
''' </summary>
Friend NotInheritable Class Condition01
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.TrackingCreditUsed
    End Function
End Class

Friend NotInheritable Class Condition02
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.HasBeenScultped
    End Function
End Class
