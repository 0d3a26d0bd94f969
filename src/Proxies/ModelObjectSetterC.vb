''' <summary>
''' Assigns the Last's BLTrimmedByOrthoticID, which ModelObjectReaderC reads back.
''' </summary>
Friend NotInheritable Class ModelObjectSetterC
    Friend Shared Sub SetObjectId(o As Last, value As Guid)
        o.BLTrimmedByOrthoticID = value
    End Sub
End Class
