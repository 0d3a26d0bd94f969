''' <summary>
''' Returns the Guid in the given Bottom's QuadrantCurveID property.
''' </summary>
Friend NotInheritable Class otw
    Friend Shared Function ayjl(o As Bottom) As Guid
        Return o.QuadrantCurveID
    End Function
End Class
