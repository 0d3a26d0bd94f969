''' <summary>
''' Stores a LinearDimension in the DBGCdlsCPi member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderD
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DBGCdlsCPi = value
    End Sub
End Class
