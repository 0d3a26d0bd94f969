''' <summary>
''' Invoke returns the insert's CuspY, which CuspYSetter writes.
''' </summary>
Friend NotInheritable Class CuspYGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspY
    End Function
End Class
