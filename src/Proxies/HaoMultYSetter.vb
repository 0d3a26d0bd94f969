''' <summary>
''' Stores a Double into HaoMultY, the property that HaoMultYGetter reads.
''' </summary>
Friend NotInheritable Class HaoMultYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoMultY = value
    End Sub
End Class
