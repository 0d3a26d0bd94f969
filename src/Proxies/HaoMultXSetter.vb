''' <summary>
''' Stores a Double into HaoMultX, the property that HaoMultXGetter reads.
''' </summary>
Friend NotInheritable Class HaoMultXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.HaoMultX = value
    End Sub
End Class
