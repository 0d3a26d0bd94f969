''' <summary>
''' Returns the Last's AHl as a Double, unchanged, exactly as stored.
''' </summary>
Friend NotInheritable Class OffsetSourceA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AHl
    End Function
End Class
