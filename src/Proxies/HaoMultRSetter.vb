''' <summary>
''' Stores a Double into HaoMultR, the property that HaoMultRGetter reads.
''' </summary>
Friend NotInheritable Class HaoMultRSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoMultR = value
    End Sub
End Class
