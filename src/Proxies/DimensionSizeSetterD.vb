''' <summary>
''' Stores the given Double into TaxyPointFilletRadMult on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterD
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.TaxyPointFilletRadMult = value
    End Sub
End Class
