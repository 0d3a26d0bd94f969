''' <summary>
''' Invoke returns the insert's CuspZi, which CuspZiSetter writes.
''' </summary>
Friend NotInheritable Class CuspZiGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspZi
    End Function
End Class
