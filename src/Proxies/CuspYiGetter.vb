''' <summary>
''' Invoke returns the insert's CuspYi, which CuspYiSetter writes.
''' </summary>
Friend NotInheritable Class CuspYiGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspYi
    End Function
End Class
