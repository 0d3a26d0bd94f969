''' <summary>
''' Subtracts the cutter breps from first through FlattenLastModule.DifferenceBreps, passing the
''' document and both flags along unchanged.
''' </summary>
Friend NotInheritable Class PipeCutter
    Friend Shared Function Subtract(doc As Rhino.RhinoDoc, first As Rhino.Geometry.Brep, cutters As IEnumerable(Of Rhino.Geometry.Brep), manifoldOnly As Boolean, keepFirstWhenEmpty As Boolean) As Rhino.Geometry.Brep
        Return BrariRex.FlattenLastModule.DifferenceBreps(doc, first, cutters, manifoldOnly, keepFirstWhenEmpty)
    End Function
End Class
