''' <summary>
''' Joins breps along shared edges with RhinoCommon's JoinBreps and returns however many joined
''' breps result. In BrepJoiner2 it also collects plane sections through
''' BrepOperations.ExtractNurbsCurves. BrepJoiner accepts any IEnumerable while BrepJoiner2 takes an
''' array, and both reach the same library call. In BrepJoiner2, Join is overloaded on its second
''' argument: a Double tolerance joins, while a Plane collects sections as NURBS curves.
''' </summary>
Friend NotInheritable Class BrepJoiner
    Friend Shared Function wes(breps As IEnumerable(Of Rhino.Geometry.Brep), tolerance As Double) As Rhino.Geometry.Brep()
        ' Breps whose edges lie within tolerance are joined. Breps that share no edge come back as
        ' separate entries, so joining three breps where only two touch gives an array of two.
        Return Rhino.Geometry.Brep.JoinBreps(breps, tolerance)
    End Function
    Friend Shared Function Join(breps As IEnumerable(Of Rhino.Geometry.Brep), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.JoinBreps(breps, tolerance)
    End Function
    Friend Shared Function JoinBreps(breps As IEnumerable(Of Rhino.Geometry.Brep), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.JoinBreps(breps, tolerance)
    End Function
End Class
Friend NotInheritable Class BrepJoiner2
    Friend Shared Function Join(breps As Rhino.Geometry.Brep(), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.JoinBreps(breps, tolerance)
    End Function
    Friend Shared Function JoinBreps(breps As Rhino.Geometry.Brep(), tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.JoinBreps(breps, tolerance)
    End Function
    ' Given a plane, the breps' sections on it (BrepOperations.ExtractNurbsCurves).
    Friend Shared Function Join(breps As Rhino.Geometry.Brep(), plane As Rhino.Geometry.Plane) As List(Of Rhino.Geometry.NurbsCurve)
        Return BrepOperations.ExtractNurbsCurves(breps, plane)
    End Function
    ''' <summary>
    ''' Project and ahay make the same ExtractNurbsCurves call as the plane overload of Join.
    ''' </summary>
    Friend Shared Function Project(breps As Rhino.Geometry.Brep(), plane As Rhino.Geometry.Plane) As List(Of Rhino.Geometry.NurbsCurve)
        Return BrepOperations.ExtractNurbsCurves(breps, plane)
    End Function
    Friend Shared Function ahay(breps As Rhino.Geometry.Brep(), plane As Rhino.Geometry.Plane) As List(Of Rhino.Geometry.NurbsCurve)
        Return BrepOperations.ExtractNurbsCurves(breps, plane)
    End Function
End Class
