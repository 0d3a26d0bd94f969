''' <summary>
''' Stores the given Double into CLTWSquareToeMedialRadMult on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionSizeSetterE
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.CLTWSquareToeMedialRadMult = value
    End Sub
End Class
