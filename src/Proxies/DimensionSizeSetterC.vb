''' <summary>
''' Stores the given Double into CLTWlCornerY on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterC
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWlCornerY = value
    End Sub
End Class
