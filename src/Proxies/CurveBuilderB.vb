''' <summary>
''' Stores a LinearDimension in the DBGCdmsCPi member of a Last.
''' </summary>
Friend NotInheritable Class CurveBuilderB
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DBGCdmsCPi = value
    End Sub
End Class
