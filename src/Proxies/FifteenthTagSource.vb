''' <summary>
''' Returns the Double held in a Last's CTlaxyCPa, with no change or check.
''' </summary>
Friend NotInheritable Class FifteenthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlaxyCPa
    End Function
End Class
