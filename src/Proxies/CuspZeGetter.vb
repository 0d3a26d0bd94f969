''' <summary>
''' Invoke returns the insert's CuspZe, which CuspZeSetter writes.
''' </summary>
Friend NotInheritable Class CuspZeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.CuspZe
    End Function
End Class
