''' <summary>
''' Stores the given Double into CLTWmCornerXMult on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterF
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWmCornerXMult = value
    End Sub
End Class
