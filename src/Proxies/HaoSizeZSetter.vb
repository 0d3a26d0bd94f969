''' <summary>
''' Stores a Double into HaoSizeZ, the property that HaoSizeZGetter reads.
''' </summary>
Friend NotInheritable Class HaoSizeZSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoSizeZ = value
    End Sub
End Class
