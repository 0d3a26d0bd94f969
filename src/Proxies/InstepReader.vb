''' <summary>
''' Returns the InstepGirth value of the given Foot as a Double.
''' </summary>
Friend NotInheritable Class InstepReader
    Friend Shared Function GetInstep(o As Foot) As Double
        Return o.InstepGirth
    End Function
End Class
