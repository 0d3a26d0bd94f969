''' <summary>
''' Stores a LinearDimension in the DBGCdmsCPs member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderC
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DBGCdmsCPs = value
    End Sub
End Class
