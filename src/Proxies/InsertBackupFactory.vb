''' <summary>
''' Creates an Insert by returning the result of the source insert's Clone method.
''' </summary>
Friend NotInheritable Class InsertBackupFactory
    Friend Shared Function Create(source As Insert) As Insert
        Return source.Clone()
    End Function
End Class
