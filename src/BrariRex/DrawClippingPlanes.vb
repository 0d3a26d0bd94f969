' Replaces the one clipping plane tracked in CurrentDocumentSettings.ClippingPlaneId with a new
' plane chosen by ClippingPlaneName. The flow is a licence check, an early exit on
' SkipClippingPlanes, deletion of the previously stored plane, and then, only when
' ClippingPlanesOn is set, creation of a new plane whose id is stored back so the next run can
' remove it. Origins come from the plugin's ClippingPosition, and normals come from axes, angles,
' curves or a surface held in LastData. Every branch reverses its normal when InvertClippingPlane
' is set and adds the plane at table size 10 by 10, bound to the active viewport.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

Namespace BrariRex
<System.Runtime.InteropServices.Guid("1e50562b-d1fc-40ba-8da3-df8f03e7e973")> _
Public Class DrawClippingPlanes
    Inherits Command
#Region "Singleton"
    ''' <summary>
    ''' Each construction overwrites this field, so Instance returns the latest command object, or
    ''' Nothing before any exists.
    ''' </summary>
    Private Shared m_instance As DrawClippingPlanes
    Public Sub New()
        m_instance = Me
    End Sub

    ''' <summary>O único exemplo da instância de singleton DrawClippingPlanes.</summary>
    Public Shared ReadOnly Property Instance() As DrawClippingPlanes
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
            Return "DrawClippingPlanes"
        End Get
    End Property
#End Region

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        ' A failed licence check returns the table integer 1 cast to Result before any plane is
        ' touched.
        If f_PositivoEstaLivre(BrariRexPlugIn.Instance()) = False Then
            LicenceOutLocal(BrariRexPlugIn.Instance())
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' Returning here happens before the delete, so the existing clipping plane stays in the
        ' document unchanged.
        If BrariRexPlugIn.Instance().SkipClippingPlanes Then Return Result.Success

        Dim activeView As Rhino.Display.RhinoView = doc.Views.ActiveView
        Dim settings As DocumentSettings = BrariRexPlugIn.Instance().CurrentDocumentSettings
        Dim lastData As Last = BrariRexPlugIn.Instance().LastData
        ' The delete runs ahead of the ClippingPlanesOn check, so switching planes off still
        ' removes the old plane. The stored id is not cleared when no new plane is added.
        doc.Objects.Delete(settings.ClippingPlaneId, True)

        If BrariRexPlugIn.Instance().ClippingPlanesOn Then
            ' This check is a standalone If rather than part of the ElseIf chain below. It uses
            ' PlaneBeingEdited only when exactly one reference object is set.
            If BrariRexPlugIn.Instance().CurrentDocumentSettings.ReferenceObjects IsNot Nothing AndAlso BrariRexPlugIn.Instance().CurrentDocumentSettings.ReferenceObjects.Count = 1 AndAlso BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(29607) Then
                Dim planeOrigin As Point3d = BrariRexPlugIn.Instance().CurrentDocumentSettings.PlaneBeingEdited.Origin
                Dim planeNormal As Vector3d = BrariRexPlugIn.Instance().CurrentDocumentSettings.PlaneBeingEdited.Normal
                If BrariRexPlugIn.Instance().InvertClippingPlane Then planeNormal.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(planeOrigin, planeNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            End If

            If BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(29667) Then
                ' Both curve branches first orient the curve to run from larger X to smaller X.
                ' They then clamp ClippingPosition to the range from table value 13 to the curve
                ' length and treat it as a distance along the curve. For example, on a curve of
                ' length 250, a position of 300 becomes 250, which puts the plane at the curve's
                ' end.
                Dim firstCurve As NurbsCurve = lastData.FirstCurve
                If firstCurve.PointAtStart.X < firstCurve.PointAtEnd.X Then firstCurve.Reverse()
                Dim firstLength As Double = BrariRexPlugIn.Instance().ClippingPosition
                If firstLength < DataTables.GetDouble(13) Then firstLength = DataTables.GetDouble(13)
                If firstLength > firstCurve.GetLength() Then firstLength = firstCurve.GetLength()
                Dim firstParameter As Double
                ' LengthParameter converts the clamped arc length into a curve parameter. The
                ' plane normal is the tangent at that parameter, so the plane cuts across the
                ' curve.
                firstCurve.LengthParameter(firstLength, firstParameter)
                Dim firstPoint As Point3d = firstCurve.PointAt(firstParameter)
                Dim firstTangent As Vector3d = firstCurve.TangentAt(firstParameter)
                If BrariRexPlugIn.Instance().InvertClippingPlane Then firstTangent.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(firstPoint, firstTangent), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(2951) Then
                ' Same procedure as the first-curve branch, but along LastData.SecondCurve.
                Dim secondCurve As NurbsCurve = lastData.SecondCurve
                If secondCurve.PointAtStart.X < secondCurve.PointAtEnd.X Then secondCurve.Reverse()
                Dim secondLength As Double = BrariRexPlugIn.Instance().ClippingPosition
                If secondLength < DataTables.GetDouble(13) Then secondLength = DataTables.GetDouble(13)
                If secondLength > secondCurve.GetLength() Then secondLength = secondCurve.GetLength()
                Dim secondParameter As Double
                secondCurve.LengthParameter(secondLength, secondParameter)
                Dim secondPoint As Point3d = secondCurve.PointAt(secondParameter)
                Dim secondTangent As Vector3d = secondCurve.TangentAt(secondParameter)
                If BrariRexPlugIn.Instance().InvertClippingPlane Then secondTangent.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(secondPoint, secondTangent), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(3051) Then
                ' In the axis branches, ClippingPosition supplies the coordinate along the
                ' normal's axis and table value 64 fills the other two. For example, a position of
                ' 40 here puts the plane at X 40 facing +X, or facing -X when inverted.
                Dim xNormal As Vector3d = Vector3d.XAxis
                If BrariRexPlugIn.Instance().InvertClippingPlane Then xNormal.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(New Point3d(BrariRexPlugIn.Instance().ClippingPosition, DataTables.GetDouble(64), DataTables.GetDouble(64)), xNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(3044) Then
                Dim yNormal As Vector3d = Vector3d.YAxis
                If BrariRexPlugIn.Instance().InvertClippingPlane Then yNormal.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(New Point3d(DataTables.GetDouble(64), BrariRexPlugIn.Instance().ClippingPosition, DataTables.GetDouble(64)), yNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(3069) Then
                Dim rotatedYNormal As Vector3d = Vector3d.YAxis
                ' Vector3d.Rotate takes radians. The Y normal turns by minus HeelAxisAngle about Z, while
                ' the origin still moves along the unrotated Y axis.
                rotatedYNormal.Rotate(-lastData.HeelAxisAngle, Vector3d.ZAxis)
                If BrariRexPlugIn.Instance().InvertClippingPlane Then rotatedYNormal.Reverse()
                ' The normal is turned by the heel angle, but because the origin keeps X and Z at
                ' table 64, ClippingPosition still measures along world Y.
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(New Point3d(DataTables.GetDouble(64), BrariRexPlugIn.Instance().ClippingPosition, DataTables.GetDouble(64)), rotatedYNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(2870) Then
                Dim zNormal As Vector3d = Vector3d.ZAxis
                If BrariRexPlugIn.Instance().InvertClippingPlane Then zNormal.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(New Point3d(DataTables.GetDouble(64), DataTables.GetDouble(64), BrariRexPlugIn.Instance().ClippingPosition), zNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(2829) Then
                Dim rotatedZNormal As Vector3d = Vector3d.ZAxis
                ' Here the turn is plus WedgeAngle about Y.
                rotatedZNormal.Rotate(lastData.WedgeAngle, Vector3d.YAxis)
                If BrariRexPlugIn.Instance().InvertClippingPlane Then rotatedZNormal.Reverse()
                ' The normal tilts by WedgeAngle toward X, while ClippingPosition still measures
                ' along world Z.
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(New Point3d(DataTables.GetDouble(64), DataTables.GetDouble(64), BrariRexPlugIn.Instance().ClippingPosition), rotatedZNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            ElseIf BrariRexPlugIn.Instance().CurrentDocumentSettings.ClippingPlaneName = StringTable.sus(2845) Then
                Dim surfaceNormal As Vector3d
                ' The point sits on the segment joining the end points of CHA and CLbcxz,
                ' at its length divided by a table value.
                Dim middleLine As New Line(lastData.CHA.PointAtEnd, lastData.CLbcxz.PointAtEnd)
                Dim middleCurve As NurbsCurve = middleLine.ToNurbsCurve()
                ' If the segment is 60 long and the table divisor is d, the sample point lies 60/d
                ' from CHA's end toward CLbcxz's end.
                Dim middlePoint As Point3d = middleCurve.PointAtLength(middleCurve.GetLength() / DataTables.GetDouble(1))
                Dim u As Double, v As Double
                ' ClosestPoint writes the face parameters of the point nearest middlePoint into u
                ' and v, and NormalAt reads the normal there.
                lastData.BLS.Faces(0).ClosestPoint(middlePoint, u, v)
                ' Only the normal follows the first face of BLS. The origin still sits on
                ' Z at ClippingPosition.
                surfaceNormal = lastData.BLS.Faces(0).NormalAt(u, v)
                If BrariRexPlugIn.Instance().InvertClippingPlane Then surfaceNormal.Reverse()
                settings.ClippingPlaneId = doc.Objects.AddClippingPlane(New Plane(New Point3d(DataTables.GetDouble(64), DataTables.GetDouble(64), BrariRexPlugIn.Instance().ClippingPosition), surfaceNormal), DataTables.GetDouble(10), DataTables.GetDouble(10), activeView.ActiveViewportID)
            End If
        End If

        ' The redraw runs whether or not a new plane was added, so a deletion alone is also shown.
        doc.Views.Redraw()
        Return Result.Success
    End Function
End Class
End Namespace
