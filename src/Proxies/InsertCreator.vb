''' <summary>
''' Returns the insert's Clone result, the same call that InsertCloner.Clone and
''' InsertBackupFactory.Create make.
''' </summary>
Friend NotInheritable Class InsertCreator
    Friend Shared Function Create(o As Insert) As Insert
        Return o.Clone()
    End Function
End Class
