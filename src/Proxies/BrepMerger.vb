''' <summary>
''' Provides two kinds of merge under shared names, chosen by argument types. The three-argument
''' overloads hand a document and two breps to BrariRex.MakeOrthoticModule.UnionBreps and return one
''' brep. The two-argument overloads call Brep.MergeCoplanarFaces, which edits the brep in place and
''' returns only a success flag.
''' </summary>
Friend NotInheritable Class BrepMerger
    Friend Shared Function Merge(doc As Rhino.RhinoDoc, a As Rhino.Geometry.Brep, b As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrariRex.MakeOrthoticModule.UnionBreps(doc, a, b)
    End Function
    Friend Shared Function Merge(brep As Rhino.Geometry.Brep, tolerance As Double) As Boolean
        Return brep.MergeCoplanarFaces(tolerance)
    End Function
    ''' <summary>
    ''' Despite the shared name, this overload does the document union rather than a face merge.
    ''' </summary>
    Friend Shared Function MergeCoplanarFaces(doc As Rhino.RhinoDoc, a As Rhino.Geometry.Brep, b As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return BrariRex.MakeOrthoticModule.UnionBreps(doc, a, b)
    End Function
    ' As the bottom's body design (Bottom.DesignBodyForBottoms.vb) calls it:
    Friend Shared Function MergeCoplanarFaces(brep As Rhino.Geometry.Brep, tolerance As Double) As Boolean
        Return brep.MergeCoplanarFaces(tolerance)
    End Function
End Class
