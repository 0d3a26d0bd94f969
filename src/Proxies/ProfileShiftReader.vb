''' <summary>
''' Returns ExtraGrooveDepthForScrewCavities of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ProfileShiftReader
    Friend Shared Function wty(o As Last) As Double
        Return o.ExtraGrooveDepthForScrewCavities
    End Function
End Class
