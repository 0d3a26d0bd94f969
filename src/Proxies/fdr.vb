Friend NotInheritable Class fdr
    ''' <summary>
    ''' Assigns the curve list to Insert.MmCSCrossSections, replacing the previous list reference.
    ''' </summary>
    Friend Shared Sub afdq(o As Insert, value As List(Of Rhino.Geometry.NurbsCurve))
        o.MmCSCrossSections = value
    End Sub
End Class
