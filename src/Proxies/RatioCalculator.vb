''' <summary>
''' GetRatio, Calculate and Invoke all return HmHf without computing anything; HlHf is a different
''' property, which ResultWriter131 writes.
''' </summary>
Friend NotInheritable Class RatioCalculator
    Friend Shared Function GetRatio(o As Last) As Double
        Return o.HmHf
    End Function
    Friend Shared Function Calculate(o As Last) As Double
        Return o.HmHf
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.HmHf
    End Function
End Class
