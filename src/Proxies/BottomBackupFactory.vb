''' <summary>
''' Returns the result of Clone on the source Bottom, as BottomCloner and BottomCreator also do.
''' </summary>
Friend NotInheritable Class BottomBackupFactory
    Friend Shared Function Create(source As Bottom) As Bottom
        Return source.Clone()
    End Function
End Class
