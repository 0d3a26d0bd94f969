''' <summary>
''' Returns the Last's DorsalAngleAtIPMult value, unchanged.
''' </summary>
Friend NotInheritable Class LengthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.DorsalAngleAtIPMult
    End Function
End Class
