Friend NotInheritable Class SectionLengthReader
    ''' <summary>
    ''' wum returns the Last's RailGuideLengthReduction value as a Double, without any conversion.
    ''' </summary>
    Friend Shared Function wum(o As Last) As Double
        Return o.RailGuideLengthReduction
    End Function
End Class
