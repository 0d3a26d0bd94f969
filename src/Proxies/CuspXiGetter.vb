''' <summary>
''' Invoke returns the insert's CuspXi, which CuspXiSetter writes.
''' </summary>
Friend NotInheritable Class CuspXiGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspXi
    End Function
End Class
