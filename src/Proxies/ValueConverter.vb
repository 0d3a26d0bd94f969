Friend NotInheritable Class ValueConverter
    Friend Shared Function Convert(value As Object, t As System.Type) As Object
        Return System.Convert.ChangeType(value, t)
    End Function
End Class
