''' <summary>
''' GetValue and Read both return the CAmpxyCPa value of a Last as a Double.
''' </summary>
Friend NotInheritable Class ArrowStyleReaderA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAmpxyCPa
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.CAmpxyCPa
    End Function
End Class
