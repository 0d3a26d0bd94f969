Friend NotInheritable Class WidthReader
    ''' <summary>
    ''' Holds three separate one-line reads: Insert.MetatarsalPadWidth and Bottom.HeelBottomWidth
    ''' come back as Doubles, and DocumentSettings.P2PCagePointsX comes back as an Integer. No state
    ''' is kept between calls.
    ''' </summary>
    Friend Shared Function [Get](o As Insert) As Double
        Return o.MetatarsalPadWidth
    End Function
    Friend Shared Function Read(s As DocumentSettings) As Integer
        Return s.P2PCagePointsX
    End Function
    ' As the bottom's body design (Bottom.DesignBodyForBottoms.vb) calls it:
    Friend Shared Function GetWidth(b As Bottom) As Double
        Return b.HeelBottomWidth
    End Function
End Class
