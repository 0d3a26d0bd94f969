''' <summary>
''' GetCounterBoreDepth returns the Last's ThymbolHeadDepth, a Double, unchanged.
''' </summary>
Friend NotInheritable Class LastCounterBoreDepthReader
    Friend Shared Function GetCounterBoreDepth(o As Last) As Double
        Return o.ThymbolHeadDepth
    End Function
End Class
