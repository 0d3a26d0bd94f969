''' <summary>
''' Returns WaistGirthAlt, which is separate from WaistGirth, the property ResultWriter116 writes.
''' </summary>
Friend NotInheritable Class RadialOffsetReaderC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirthAlt
    End Function
End Class
