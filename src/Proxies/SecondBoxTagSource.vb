''' <summary>
''' Returns the Last's InstepLength number as a Double.
''' </summary>
Friend NotInheritable Class SecondBoxTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepLength
    End Function
End Class
