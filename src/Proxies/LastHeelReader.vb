''' <summary>
''' Returns the given Last's HeelHeight as a Double, with no conversion.
''' </summary>
Friend NotInheritable Class LastHeelReader
    Friend Shared Function GetHeelHeight(o As Last) As Double
        Return o.HeelHeight
    End Function
End Class
