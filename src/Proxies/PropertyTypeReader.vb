''' <summary>
''' Returns the declared type of the property described by info.
''' </summary>
Friend NotInheritable Class PropertyTypeReader
    Friend Shared Function Read(info As System.Reflection.PropertyInfo) As System.Type
        Return info.PropertyType
    End Function
End Class
