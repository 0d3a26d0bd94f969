''' <summary>
''' Lists the public properties of a type; the order of the array is not guaranteed.
''' </summary>
Friend NotInheritable Class PropertyReader
    Friend Shared Function GetProperties(t As System.Type) As System.Reflection.PropertyInfo()
        Return t.GetProperties()
    End Function
End Class
