''' <summary>
''' Returns AnkleGirthAlt from the given Last object as a Double.
''' </summary>
Friend NotInheritable Class PrimaryDivisorReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AnkleGirthAlt
    End Function
End Class
