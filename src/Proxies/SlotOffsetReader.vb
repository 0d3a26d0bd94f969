''' <summary>
''' Returns a Last's ExtraGrooveDepthForSquareWasher through the method wuc, with no conversion.
''' </summary>
Friend NotInheritable Class SlotOffsetReader
    Friend Shared Function wuc(o As Last) As Double
        Return o.ExtraGrooveDepthForSquareWasher
    End Function
End Class
