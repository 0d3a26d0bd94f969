Friend NotInheritable Class acs
    ''' <summary>
    ''' Returns the CHlExtensionID Guid stored on the given Last object.
    ''' </summary>
    Friend Shared Function vcc(o As Last) As Guid
        Return o.CHlExtensionID
    End Function
End Class
