''' <summary>
''' Returns the Guid in the given Bottom's MedialQuadrantCurveID property.
''' </summary>
Friend NotInheritable Class otu
    Friend Shared Function ayjh(o As Bottom) As Guid
        Return o.MedialQuadrantCurveID
    End Function
End Class
