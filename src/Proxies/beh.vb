Friend NotInheritable Class beh
    ''' <summary>
    ''' Returns the Foot2DID Guid stored on the given Foot object.
    ''' </summary>
    Friend Shared Function xfa(o As Foot) As Guid
        Return o.Foot2DID
    End Function
End Class
