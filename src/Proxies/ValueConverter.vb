''' <summary>
''' Convert changes value to type t with Convert.ChangeType and throws on input it cannot convert.
''' The four other methods all return the insert's PatchingUSpans.
''' </summary>
Friend NotInheritable Class ValueConverter
    Friend Shared Function Convert(value As Object, t As System.Type) As Object
        Return System.Convert.ChangeType(value, t)
    End Function
    Friend Shared Function Read(ByVal s As Insert) As Double
        Return s.PatchingUSpans
    End Function
    Friend Shared Function ReadValue(ByVal s As Insert) As Double
        Return s.PatchingUSpans
    End Function
    Friend Shared Function ToDouble(ByVal s As Insert) As Double
        Return s.PatchingUSpans
    End Function
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.PatchingUSpans
    End Function
End Class
''' <summary>
''' Each ValueConverter2 method converts text with CDbl, which follows the current culture and
''' throws on non-numeric text; for example, "2.5" gives 2.5 where the period is the decimal
''' separator.
''' </summary>
Friend NotInheritable Class ValueConverter2
    Friend Shared Function Convert(ByVal text As String) As Double
        Return CDbl(text)
    End Function
    Friend Shared Function abpi(text As String) As Double
        Return CDbl(text)
    End Function
    Friend Shared Function ToDouble(ByVal text As String) As Double
        Return CDbl(text)
    End Function
End Class
