''' <summary>
''' Returns the Insert's HCSID Guid directly from the instance.
''' </summary>
Friend NotInheritable Class osz
    Friend Shared Function ayhr(o As Insert) As Guid
        Return o.HCSID
    End Function
End Class
