Friend NotInheritable Class InsertOptionCheck
    Friend Shared Function IsEnabled(o As Insert) As Boolean
        Return o.OptionEnabled
    End Function
End Class
