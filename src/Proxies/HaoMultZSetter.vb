''' <summary>
''' Stores a Double into HaoMultZ, the property that HaoMultZGetter reads.
''' </summary>
Friend NotInheritable Class HaoMultZSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoMultZ = value
    End Sub
End Class
