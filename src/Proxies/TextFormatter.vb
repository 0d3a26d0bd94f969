''' <summary>
''' These classes join strings with String.Concat and turn doubles into text with Double.ToString.
''' Within each class, every method has the same body under a different name. Concat treats Nothing
''' as an empty string, so joining Nothing with "a" yields "a".
''' </summary>
Friend NotInheritable Class TextFormatter3
    Friend Shared Function Concat(ByVal first As String, ByVal second As String) As String
        Return String.Concat(first, second)
    End Function
    Friend Shared Function Combine(ByVal first As String, ByVal second As String) As String
        Return String.Concat(first, second)
    End Function
    Friend Shared Function Format(ByVal first As String, ByVal second As String) As String
        Return String.Concat(first, second)
    End Function
    Friend Shared Function Join(ByVal first As String, ByVal second As String) As String
        Return String.Concat(first, second)
    End Function
End Class
''' <summary>
''' Three-part joins: each method returns a, b and c end to end, with no separator.
''' </summary>
Friend NotInheritable Class TextFormatter2
    Friend Shared Function Concat(a As String, b As String, c As String) As String
        Return String.Concat(a, b, c)
    End Function
    Friend Shared Function ujn(a As String, b As String, c As String) As String
        Return String.Concat(a, b, c)
    End Function
    Friend Shared Function Join(a As String, b As String, c As String) As String
        Return String.Concat(a, b, c)
    End Function
End Class
''' <summary>
''' Double.ToString without a format uses the current culture, so 2.5 comes back as "2,5" under a
''' comma-decimal culture.
''' </summary>
Friend NotInheritable Class TextFormatter
    Friend Shared Function Format(value As Double) As String
        Return value.ToString()
    End Function
    Friend Shared Function Invoke(value As Double) As String
        Return value.ToString()
    End Function
    Friend Shared Function tvv(value As Double) As String
        Return value.ToString()
    End Function
End Class
