''' <summary>
''' GetValue and GetTag both return the same Double from a Last, its CAlaxyCpa value, unchanged.
''' </summary>
Friend NotInheritable Class NinthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlaxyCpa
    End Function
    Friend Shared Function GetTag(o As Last) As Double
        Return o.CAlaxyCpa
    End Function
End Class
