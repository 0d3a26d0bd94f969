''' <summary>
''' Stores a Double into HaoMultH, the property that HaoMultHGetter reads.
''' </summary>
Friend NotInheritable Class HaoMultHSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoMultH = value
    End Sub
End Class
