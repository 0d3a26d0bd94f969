''' <summary>
''' Returns whatever the insert's Clone method produces, the same call that InsertBackupFactory and
''' InsertCreator make.
''' </summary>
Friend NotInheritable Class InsertCloner
    Friend Shared Function Clone(o As Insert) As Insert
        Return o.Clone()
    End Function
End Class
