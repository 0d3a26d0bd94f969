''' <summary>
''' Groups three unrelated brep operations under one class. Invoke cuts a brep into pieces with a
''' cutter brep via Brep.Split. Intersect reports success as a Boolean and returns brep-to-brep
''' section geometry by reference. tko hands a document and flags to
''' BrepOperations.TrimBrepByBounds.
''' </summary>
Friend NotInheritable Class BrepIntersector
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutter, tolerance)
    End Function
    ' As the bottom's body design (Bottom.DesignBodyForBottoms.vb) calls it:
    Friend Shared Function Intersect(brepA As Rhino.Geometry.Brep, brepB As Rhino.Geometry.Brep, tolerance As Double, ByRef intersectionCurves As Rhino.Geometry.Curve(), ByRef intersectionPoints As Rhino.Geometry.Point3d()) As Boolean
        ' Intersection.BrepBrep fills the curves and points arrays. The Boolean only reports
        ' whether it ran.
        Return Rhino.Geometry.Intersect.Intersection.BrepBrep(brepA, brepB, tolerance, intersectionCurves, intersectionPoints)
    End Function
    ' The solid kept inside a cutter at the document: BrepOperations.TrimBrepByBounds.
    Friend Shared Function tko(doc As Rhino.RhinoDoc, brep As Rhino.Geometry.Brep, blocks As Rhino.Geometry.Brep, extend As Boolean, shortCurve As Boolean) As Rhino.Geometry.Brep
        Return BrepOperations.TrimBrepByBounds(doc, brep, blocks, extend, shortCurve)
    End Function
End Class
