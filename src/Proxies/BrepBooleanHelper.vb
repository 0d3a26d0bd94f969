Friend NotInheritable Class BrepBooleanHelper
    ''' <summary>
    ''' Subtracts the cutter from the brep at the document's absolute tolerance; FirstOrDefault
    ''' keeps only the first resulting piece.
    ''' </summary>
    Friend Shared Function Apply(ByVal doc As Rhino.RhinoDoc, ByVal brep As Rhino.Geometry.Brep, ByVal cutter As Rhino.Geometry.Brep, ByVal a As Boolean, ByVal b As Boolean) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateBooleanDifference(brep, cutter, doc.ModelAbsoluteTolerance).FirstOrDefault()
    End Function
End Class
