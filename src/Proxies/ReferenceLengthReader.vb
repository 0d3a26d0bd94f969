''' <summary>
''' Returns LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove as stored, with no scaling of
''' the percentage here.
''' </summary>
Friend NotInheritable Class ReferenceLengthReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LateralInstepSurfacingCurveMaxPercentOfInstepGirthToMove
    End Function
End Class
