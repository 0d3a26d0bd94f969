''' <summary>
''' Returns ArchGirthAlt, which is separate from ArchGirth, the property ResultWriter117 writes.
''' </summary>
Friend NotInheritable Class RadialOffsetReaderD
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ArchGirthAlt
    End Function
End Class
