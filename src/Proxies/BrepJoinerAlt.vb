''' <summary>
''' Joins breps that meet within tolerance via Brep.JoinBreps and returns every resulting brep.
''' </summary>
Friend NotInheritable Class BrepJoinerAlt
    Friend Shared Function wmg(breps As IEnumerable(Of Rhino.Geometry.Brep), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.JoinBreps(breps, tolerance)
    End Function
End Class
