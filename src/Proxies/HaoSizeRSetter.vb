''' <summary>
''' Stores a Double into HaoSizeR, the property that HaoSizeRGetter reads.
''' </summary>
Friend NotInheritable Class HaoSizeRSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoSizeR = value
    End Sub
End Class
