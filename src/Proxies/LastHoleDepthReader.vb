''' <summary>
''' Returns ThymbolDepth, the same member LastGetter02.GetValue reads.
''' </summary>
Friend NotInheritable Class LastHoleDepthReader
    Friend Shared Function GetHoleDepth(o As Last) As Double
        Return o.ThymbolDepth
    End Function
End Class
