''' <summary>
''' Returns the Guid held in the given Last's BPHMID property.
''' </summary>
Friend NotInheritable Class oua
    Friend Shared Function ayjt(o As Last) As Guid
        Return o.BPHMID
    End Function
End Class
