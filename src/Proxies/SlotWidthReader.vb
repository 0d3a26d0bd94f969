''' <summary>
''' Returns a Last's LowerWasherCavityWidth through the method wua, with no conversion.
''' </summary>
Friend NotInheritable Class SlotWidthReader
    Friend Shared Function wua(o As Last) As Double
        Return o.LowerWasherCavityWidth
    End Function
End Class
