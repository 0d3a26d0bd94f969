''' <summary>
''' GetValue and Read both return the same CAmaxyCpa Double of a Last.
''' </summary>
Friend NotInheritable Class SeventhTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmaxyCpa
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.CAmaxyCpa
    End Function
End Class
