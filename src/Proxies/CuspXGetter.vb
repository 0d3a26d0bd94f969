''' <summary>
''' Invoke returns the insert's CuspX, which CuspXSetter writes.
''' </summary>
Friend NotInheritable Class CuspXGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspX
    End Function
End Class
