Friend NotInheritable Class fdq
    ''' <summary>
    ''' Assigns the curve list to Insert.MlCSCrossSections, replacing the previous list reference.
    ''' </summary>
    Friend Shared Sub afdo(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.MlCSCrossSections = value
    End Sub
End Class
