''' <summary>
''' Writes the Guid into Foot2DID, the property FootGuidReader returns.
''' </summary>
Friend NotInheritable Class FootJigIdWriter
    Friend Shared Sub Apply(o As Foot, id As Guid)
        o.Foot2DID = id
    End Sub
End Class
