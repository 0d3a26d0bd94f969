' Builds a solid bottom piece from the plugin's stored sole and adds it to the document. The
' command first checks the licence, the Locked setting and BottomData.Thickness. It then subtracts
' a box placed past HeelBottomForwardOffset plus Width from SoleBrep and keeps the lowest edges of
' what remains. Those edges are joined, optionally offset and lowered by OffsetDistance, projected
' flat, extruded down by Thickness and capped. All inputs come from BrariRexPlugIn.Instance(), and
' the only document change is adding the final solid.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

Namespace BrariRex
<System.Runtime.InteropServices.Guid("f50d7cf9-e9ee-4623-bd2b-e42b66cb420d"), _
 Rhino.Commands.CommandStyle(Rhino.Commands.Style.ScriptRunner)> _
Public Class CreateTopPiece
    Inherits Command
#Region "Singleton"
    ''' <summary>
    ''' Each construction overwrites this field, so Instance returns the most recently created
    ''' command object, or Nothing before any exists.
    ''' </summary>
    Private Shared m_instance As CreateTopPiece
    Public Sub New()
        m_instance = Me
    End Sub

    ''' <summary>O único exemplo da instância de singleton CreateTopPiece.</summary>
    Public Shared ReadOnly Property Instance() As CreateTopPiece
        Get
            Return m_instance
        End Get
    End Property
#End Region

#Region "OVERRIDES"
    ''' <summary>Nome do comando.</summary>
    ''' <returns>Nome imediato do comando.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "CreateTopPiece"
        End Get
    End Property
#End Region


#Region "Run Command"
    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        ' A failed licence check returns the Result cast from table integer 1 before any plugin
        ' state is touched.
        If f_PositivoEstaLivre(BrariRexPlugIn.Instance()) = False Then
            LicenceOutLocal(BrariRexPlugIn.Instance())
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' These run before the lock check, so even a locked run clears IsBusy and re-enables the
        ' panel's parent.
        BrariRexPlugIn.Instance().IsBusy = False
        BrariRexPlugIn.Instance().m_UserControl.Parent.Enabled = True
        Dim bLocked As Boolean = BrariRexPlugIn.Instance().Settings.Locked
        If bLocked Then
            MsgBox(StringTable.sus(29582), MsgBoxStyle.OkOnly)
            Return CType(DataTables.GetInt(1), Result)
        End If

        Dim bottomData As Bottom = BrariRexPlugIn.Instance().BottomData
        ' A Thickness equal to table value 13 leaves nothing to build, so a message is shown and
        ' the command still reports Success.
        If bottomData.Thickness = DataTables.GetDouble(13) Then
            MsgBox(StringTable.sus(3971), MsgBoxStyle.OkOnly)
            Return Result.Success
        End If

        ' Corta a peça com uma caixa
        Dim cutX As Double = bottomData.HeelBottomForwardOffset + bottomData.Width + DataTables.GetDouble(24)
        ' The cutter starts as a line along Y at cutX. With HeelBottomForwardOffset 10 and Width 80,
        ' cutX is 90 plus the table offset.
        Dim cutLine As New Line(New Point3d(cutX, DataTables.GetDouble(65), DataTables.GetDouble(13)), New Point3d(cutX, DataTables.GetDouble(110), DataTables.GetDouble(13)))
        Dim profileCurve As NurbsCurve = cutLine.ToNurbsCurve()
        ' The line is extruded along Z by table value 118 into a flat wall, then moved along Z by
        ' table value 19.
        Dim cutterBrep As Brep = Surface.CreateExtrusion(profileCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(118))).ToBrep()
        cutterBrep.Translate(New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(19)))
        cutLine = New Line(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Point3d(DataTables.GetDouble(20), DataTables.GetDouble(13), DataTables.GetDouble(13)))
        Dim pathCurve As NurbsCurve = cutLine.ToNurbsCurve()
        ' The wall's first face is swept along an X line of table length 20, and the True argument
        ' makes the sweep a capped solid box.
        Dim cutterBox As Brep = cutterBrep.Faces(0).CreateExtrusion(pathCurve, True)
        ' Whatever is left of SoleBrep outside the box becomes the piece whose edges define the
        ' outline.
        Dim topBrep As Brep = BrepFunctions.BooleanDifference(doc, bottomData.SoleBrep, cutterBox, False, False)
        ' A cut that gives no piece has no bottom edges either, and ends the command as below.
        If topBrep Is Nothing Then
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' Bordas da base
        Dim bottomEdges As New List(Of Curve)
        ' An edge counts as bottom when the Z of its bounding-box center is below the piece's
        ' lowest Z plus table tolerance 14. The variable edgeBox is reused for the whole piece's
        ' box.
        For Each edge As BrepEdge In topBrep.Edges
            Dim edgeBox As BoundingBox = edge.GetBoundingBox(True)
            Dim edgeCenter As Point3d = edgeBox.Center
            Dim centerZ As Double = edgeCenter.Z
            edgeBox = topBrep.GetBoundingBox(True)
            Dim isBottomEdge As Boolean = centerZ < edgeBox.Min.Z + DataTables.GetDouble(14)
            If isBottomEdge Then
                bottomEdges.Add(edge)
            End If
        Next

        ' With fewer than two bottom edges the command ends, and only the first two edges found
        ' are joined into the outline.
        If bottomEdges.Count < 2 Then
            Return CType(DataTables.GetInt(1), Result)
        End If
        Dim edgeCurves As Curve() = New Curve() {bottomEdges(0), bottomEdges(1)}
        ' The edges are joined within table tolerance 21, and only the first resulting curve is
        ' kept.
        Dim joinedCurve As NurbsCurve = Curve.JoinCurves(edgeCurves, DataTables.GetDouble(21))(0).ToNurbsCurve()
        Dim outlineCurve As NurbsCurve
        ' A positive OffsetDistance offsets the outline sideways toward a point just left of edge
        ' 0's end, then drops it by the same amount. For example, a distance of 3 gives a sideways
        ' offset of 3 and a Z shift of -3.
        If bottomData.OffsetDistance > DataTables.GetDouble(13) Then
            Dim endPoint As Point3d = bottomEdges(0).PointAtEnd
            outlineCurve = joinedCurve.Offset(New Point3d(endPoint.X - DataTables.GetDouble(0), endPoint.Y, endPoint.Z), Vector3d.ZAxis, bottomData.OffsetDistance, DataTables.GetDouble(16), CurveOffsetCornerStyle.Sharp)(0).ToNurbsCurve()
            outlineCurve.Translate(New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), -bottomData.OffsetDistance))
        Else
            outlineCurve = joinedCurve.DuplicateCurve().ToNurbsCurve()
        End If

        ' Extruda o contorno para baixo
        Dim outlineBox As BoundingBox = outlineCurve.GetBoundingBox(True)
        ' Projecting onto a horizontal plane through the outline's lowest point flattens a
        ' non-planar outline to its minimum Z.
        Dim basePoint As Point3d = outlineBox.Min
        Dim basePlane As New Plane(basePoint, Vector3d.ZAxis)
        Dim projectedCurve As Curve = Curve.ProjectToPlane(outlineCurve, basePlane)
        ' With a minimum Z of 5 and a Thickness of 4, the wall spans Z 5 down to Z 1.
        ' CapPlanarHoles then closes its ends, and a failed cap ends the command.
        Dim soleBrep As Brep = Surface.CreateExtrusion(projectedCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), -bottomData.Thickness)).ToBrep()
        soleBrep = soleBrep.CapPlanarHoles(DataTables.GetDouble(16))
        If soleBrep Is Nothing Then
            Return CType(DataTables.GetInt(1), Result)
        End If
        ' Only the capped solid is added; the cut piece itself is not placed in the document.
        doc.Objects.AddBrep(soleBrep)
        doc.Views.Redraw()
        Return Result.Success
    End Function

#End Region

End Class
End Namespace
