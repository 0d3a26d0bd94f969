''' <summary>
''' Returns a Last's AllowanceLengthAnteriorSpace; Section3InputWriter sets that value.
''' </summary>
Friend NotInheritable Class Section3InputReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceLengthAnteriorSpace
    End Function
End Class
