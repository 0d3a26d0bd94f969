''' <summary>
''' Reads WaistGirth; TextTagScaleAWriter writes the separate WaistGirthAlt.
''' </summary>
Friend NotInheritable Class ThirdValueReader
    Friend Shared Function Read(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class
