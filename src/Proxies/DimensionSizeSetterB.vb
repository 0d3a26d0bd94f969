''' <summary>
''' Stores the given Double into TaxyPointFilletRad on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterB
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TaxyPointFilletRad = value
    End Sub
End Class
