''' <summary>
''' Stores a Double into HaoSizeY, the property that HaoSizeYGetter reads.
''' </summary>
Friend NotInheritable Class HaoSizeYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoSizeY = value
    End Sub
End Class
