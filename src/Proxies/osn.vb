''' <summary>
''' Returns the Last's CAmID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class osn
    Friend Shared Function aygt(o As Last) As Guid
        Return o.CAmID
    End Function
End Class
