Friend NotInheritable Class BottomEnabledCheck
    ''' <summary>
    ''' Reports whether a Bottom's IncludeBottom flag is on, so callers can skip disabled bottoms.
    ''' </summary>
    Friend Shared Function IsEnabled(o As Bottom) As Boolean
        Return o.IncludeBottom
    End Function
End Class
