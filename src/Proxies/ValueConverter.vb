Friend NotInheritable Class ValueConverter
    Friend Shared Function Convert(value As Object, t As System.Type) As Object
        Return System.Convert.ChangeType(value, t)
    End Function
End Class
Friend NotInheritable Class ValueConverter2
    Friend Shared Function abpi(text As String) As Double
        Return CDbl(text)
    End Function
End Class
