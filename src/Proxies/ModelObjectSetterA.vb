''' <summary>
''' Assigns the Last's BLID, which ModelObjectReaderA reads back.
''' </summary>
Friend NotInheritable Class ModelObjectSetterA
    Friend Shared Sub SetObjectId(o As Last, value As Guid)
        o.BLID = value
    End Sub
End Class
