''' <summary>
''' Returns the Guid in the given Bottom's LateralQuadrantCurveID property.
''' </summary>
Friend NotInheritable Class otv
    Friend Shared Function ayjj(o As Bottom) As Guid
        Return o.LateralQuadrantCurveID
    End Function
End Class
