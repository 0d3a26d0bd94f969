''' <summary>
''' Invoke returns the insert's CuspZ, which CuspZSetter writes.
''' </summary>
Friend NotInheritable Class CuspZGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspZ
    End Function
End Class
