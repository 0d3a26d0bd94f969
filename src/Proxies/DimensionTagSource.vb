''' <summary>
''' Returns the CAlpxyCPp value of a Last as a Double, unchanged.
''' </summary>
Friend NotInheritable Class DimensionTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlpxyCPp
    End Function
End Class
