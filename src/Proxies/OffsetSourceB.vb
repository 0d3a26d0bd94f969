''' <summary>
''' Returns the Last's AIm as a Double, unchanged, exactly as stored.
''' </summary>
Friend NotInheritable Class OffsetSourceB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AIm
    End Function
End Class
