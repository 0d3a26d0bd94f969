''' <summary>
''' Returns the Last's DorsalAngleAtIP as stored, without any conversion.
''' </summary>
Friend NotInheritable Class MeasureHolderD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.DorsalAngleAtIP
    End Function
End Class
