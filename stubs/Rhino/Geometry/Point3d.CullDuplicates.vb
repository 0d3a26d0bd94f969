' Stand-in of the host's API (RhinoCommon): Point3d.CullDuplicates, for BrepOperations' mesh-section outline.
Namespace Rhino.Geometry
    Partial Public Structure Point3d
        ''' <summary>The points without those lying within tolerance of an earlier kept point; Nothing for no points.</summary>
        Public Shared Function CullDuplicates(points As IEnumerable(Of Point3d), tolerance As Double) As Point3d()
            If points Is Nothing Then Return Nothing
            Dim kept As New List(Of Point3d)
            For Each p As Point3d In points
                If Not kept.Exists(Function(k) k.DistanceTo(p) <= tolerance) Then kept.Add(p)
            Next
            Return kept.ToArray()
        End Function
    End Structure
End Namespace
