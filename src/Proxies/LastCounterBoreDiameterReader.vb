''' <summary>
''' GetCounterBoreDiameter returns ThymbolHeadDiameter, the counterpart of the depth reader's
''' ThymbolHeadDepth.
''' </summary>
Friend NotInheritable Class LastCounterBoreDiameterReader
    Friend Shared Function GetCounterBoreDiameter(o As Last) As Double
        Return o.ThymbolHeadDiameter
    End Function
End Class
