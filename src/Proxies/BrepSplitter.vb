''' <summary>
''' Splits a brep into pieces with RhinoCommon's Brep.Split, either by a cutter brep or by a set of
''' curves, at the caller's tolerance. ujv, Split and Invoke make the same brep-cutter call. The
''' Split overload taking curves is chosen when the second argument is a curve sequence.
''' </summary>
Friend NotInheritable Class BrepSplitter
    Friend Shared Function ujv(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutter, tolerance)
    End Function
    Friend Shared Function Split(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutter, tolerance)
    End Function
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutter, tolerance)
    End Function
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it:
    Friend Shared Function Split(brep As Rhino.Geometry.Brep, splitters As IEnumerable(Of Rhino.Geometry.Curve), tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(splitters, tolerance)
    End Function
End Class
