''' <summary>
''' Assigns the Last's BLIATrimmedByOrthoticID, which ModelObjectReaderD reads back.
''' </summary>
Friend NotInheritable Class ModelObjectSetterD
    Friend Shared Sub SetObjectId(o As Last, value As Guid)
        o.BLIATrimmedByOrthoticID = value
    End Sub
End Class
