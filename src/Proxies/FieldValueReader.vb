''' <summary>
''' Returns a Last's OverallLastLength value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class FieldValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class
