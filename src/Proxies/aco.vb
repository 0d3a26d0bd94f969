Friend NotInheritable Class aco
    ''' <summary>
    ''' Returns the CHlID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vbu(o As Last) As Guid
        Return o.CHlID
    End Function
End Class
