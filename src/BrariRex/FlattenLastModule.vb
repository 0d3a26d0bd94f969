Imports Rhino
Imports Rhino.Geometry

Namespace BrariRex
    ''' <summary>Functions the flattening (FlattenLast) calls and that no file declares.</summary>
    Friend Module FlattenLastModule
        ' The crease edges of a SubD as curves, joined at the document's tolerance where they meet.
        Friend Function CreaseCurves(doc As RhinoDoc, subd As SubD) As Curve()
            Dim creases As New List(Of Curve)
            For Each edge As SubDEdge In subd.Edges
                If edge.Tag = SubDEdgeTag.Crease Then
                    Dim c As Curve = edge.ToNurbsCurve(True)
                    If c IsNot Nothing Then creases.Add(c)
                End If
            Next
            If creases.Count = 0 Then Return creases.ToArray()
            Return Curve.JoinCurves(creases, doc.ModelAbsoluteTolerance)
        End Function

        ' The cutters taken from the first solid at the document's tolerance: the first piece; when
        ' the difference gives none, the first solid itself if so asked, else Nothing.
        Friend Function DifferenceBreps(doc As RhinoDoc, first As Brep, cutters As IEnumerable(Of Brep), manifoldOnly As Boolean, keepFirstWhenEmpty As Boolean) As Brep
            Dim pieces As Brep() = Brep.CreateBooleanDifference(New Brep() {first}, cutters, doc.ModelAbsoluteTolerance, manifoldOnly)
            If pieces Is Nothing OrElse pieces.Length = 0 Then Return If(keepFirstWhenEmpty, first, Nothing)
            Return pieces(0)
        End Function
    End Module
End Namespace
