''' <summary>
''' Returns the Last's CAlID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class oso
    Friend Shared Function aygv(o As Last) As Guid
        Return o.CAlID
    End Function
End Class
