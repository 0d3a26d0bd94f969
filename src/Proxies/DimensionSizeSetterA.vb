''' <summary>
''' Stores the given Double into CLTWlCornerX on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterA
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWlCornerX = value
    End Sub
End Class
