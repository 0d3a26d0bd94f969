''' <summary>
''' Stores a Double into HaoSizeX, the property that HaoSizeXGetter reads.
''' </summary>
Friend NotInheritable Class HaoSizeXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoSizeX = value
    End Sub
End Class
