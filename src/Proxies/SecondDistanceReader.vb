''' <summary>
''' Returns a Last's AllowanceInstepGirth as a Double; SecondDistanceWriter sets it.
''' </summary>
Friend NotInheritable Class SecondDistanceReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirth
    End Function
End Class
