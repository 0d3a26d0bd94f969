''' <summary>
''' Stores a Double into HaoSizeH, the property that HaoSizeHGetter reads.
''' </summary>
Friend NotInheritable Class HaoSizeHSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoSizeH = value
    End Sub
End Class
