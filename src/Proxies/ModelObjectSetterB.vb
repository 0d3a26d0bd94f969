''' <summary>
''' Assigns the Last's BLIAID, which ModelObjectReaderB reads back.
''' </summary>
Friend NotInheritable Class ModelObjectSetterB
    Friend Shared Sub SetObjectId(o As Last, value As Guid)
        o.BLIAID = value
    End Sub
End Class
