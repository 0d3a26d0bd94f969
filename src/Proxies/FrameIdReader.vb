''' <summary>
''' Returns the Last's BLSID; Guid is a structure, so the caller gets a copy.
''' </summary>
Friend NotInheritable Class FrameIdReader
    Friend Shared Function GetFrameSolidId(o As Last) As Guid
        Return o.BLSID
    End Function
End Class
