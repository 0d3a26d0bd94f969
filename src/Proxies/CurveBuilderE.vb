''' <summary>
''' Stores a LinearDimension in the DBGCdlsCPs member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderE
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DBGCdlsCPs = value
    End Sub
End Class
