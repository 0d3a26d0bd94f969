''' <summary>
''' Sets a property on target through reflection; value must be assignable to the property's type,
''' or SetValue throws.
''' </summary>
Friend NotInheritable Class PropertyWriter
    Friend Shared Sub Write(info As System.Reflection.PropertyInfo, target As Object, value As Object)
        info.SetValue(target, value)
    End Sub
End Class
