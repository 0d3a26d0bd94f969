''' <summary>
''' Reads two different offsets: GetValue returns an Insert's CenterOffset, and Read returns a
''' Last's LateralOffsetToSpringCenter.
''' </summary>
Friend NotInheritable Class CenterOffsetReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.CenterOffset
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.LateralOffsetToSpringCenter
    End Function
End Class
