' Bends one picked curve, or both, so that they meet at a shared point. The code finds the closest
' points between the curves and cuts a gap of the user-given length around that point on each
' affected curve. A cubic curve is interpolated through the gap ends and a meeting point, then
' joined in place of the gap. In the first mode only the first curve changes, and it is pulled
' onto the closest point of the second; in the second mode both curves are rebuilt through the
' midpoint between their closest points. The licence and edit-state checks run before any picking,
' and a cancel at any prompt ends the command as a success with nothing changed.
Imports System.Collections.Generic
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Input

<System.Runtime.InteropServices.Guid("1643d211-7604-4daa-ab41-84a5d8a930b6")> _
Public Class SnapCurves
    Inherits Command

    ''' <summary>
    ''' Set by the constructor, so TheCommand returns the most recently created instance.
    ''' </summary>
    Private Shared m_thecommand As SnapCurves
    Public Shared ReadOnly Property TheCommand() As SnapCurves
        Get
            Return m_thecommand
        End Get
    End Property

    Public Sub New()
        m_thecommand = Me
    End Sub

    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(64879)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        Dim divisionPoints As Point3d() = Nothing
        Dim splitParam As Double

        If Not BrariRexPlugIn.Instance.CheckLicense() Then
            BrariRexPlugIn.Instance.Preview()
            Return Result.Failure
        Else
            BrariRexPlugIn.Instance.IsSuspended = False
            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True
        End If

        ' A running edit blocks the command before any picking starts.
        If BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing Then
            MsgBox(StringTable.GetString(63417), MsgBoxStyle.OkOnly, Nothing)
            Return Result.Failure
        End If

        ' An empty id means the pick was cancelled, which ends the command as a success without
        ' changes; the second pick and an empty option choice behave the same way.
        Dim firstId As Guid = ObjectPicker3.PickObject(doc, StringTable.GetString(63273), ObjectType.Curve)
        If firstId = Guid.Empty Then Return Result.Success

        Dim secondId As Guid = ObjectPicker3.PickObject(doc, StringTable.GetString(62054), ObjectType.Curve)
        If secondId = Guid.Empty Then Return Result.Success

        Dim firstCurve As Curve = TryCast(doc.Objects.FindId(firstId).Geometry, Curve)
        Dim secondCurve As Curve = TryCast(doc.Objects.FindId(secondId).Geometry, Curve)

        ' The mode is told apart later by comparing the chosen text with these same two table
        ' strings, so both places must use the same ids.
        Dim options As String() = New String() {StringTable.GetString(62018), StringTable.GetString(62023)}
        Dim snapMode As String = ListBuilder.ChooseOption(options, StringTable.GetString(62034))
        If snapMode = "" Then Return Result.Success

        Dim gapSize As Integer = DataTables.GetInt(11)
        ' The table value is only the default: GetInteger overwrites gapSize with the user's
        ' entry, and any non-success result, such as a cancel, is returned as is.
        Dim gapResult As Result = RhinoGet.GetInteger(StringTable.GetString(61865), False, gapSize)
        If gapResult <> Result.Success Then Return gapResult

        Dim pointA As Point3d
        Dim pointB As Point3d
        firstCurve.ClosestPoints(secondCurve, pointA, pointB)
        ' pointA lies on the first curve and pointB on the second; if no closest pair is found,
        ' nothing is changed.
        If Not firstCurve.ClosestPoints(secondCurve, pointA, pointB) Then Return Result.Success

        Dim midPoint As New Point3d((pointA.X + pointB.X) / 2, (pointA.Y + pointB.Y) / 2, (pointA.Z + pointB.Z) / 2)

        Dim paramA As Double
        Dim paramB As Double
        ' These are the curve parameters of the closest points, and each curve is split at its own
        ' one.
        firstCurve.ClosestPoint(pointA, paramA)
        secondCurve.ClosestPoint(pointB, paramB)

        If snapMode = StringTable.GetString(62018) Then
            Dim pieces As Curve() = firstCurve.Split(paramA)
            If pieces Is Nothing OrElse pieces.Length < 2 Then Return Result.Failure
            ' Each piece is turned so that it starts at pointA, which makes the division below
            ' measure away from the split point.
            If pieces(0).PointAtEnd.DistanceTo(pointA) < pieces(0).PointAtStart.DistanceTo(pointA) Then pieces(0).Reverse()
            If pieces(1).PointAtEnd.DistanceTo(pointA) < pieces(1).PointAtStart.DistanceTo(pointA) Then pieces(1).Reverse()

            ' With ends excluded, the first division point lies gapSize / 2 along the piece from
            ' pointA. VB's / gives a Double, so a gap of 5 cuts 2.5 from each side, 5 units in
            ' all; the far part, index 1, is kept.
            pieces(0).DivideByLength(gapSize / 2, False, divisionPoints)
            pieces(0).ClosestPoint(divisionPoints(0), splitParam)
            Dim firstPart As Curve = pieces(0).Split(splitParam)(1)

            pieces(1).DivideByLength(gapSize / 2, False, divisionPoints)
            pieces(1).ClosestPoint(divisionPoints(0), splitParam)
            Dim secondPart As Curve = pieces(1).Split(splitParam)(1)

            Dim bridgePoints As New List(Of Point3d)
            bridgePoints.Add(firstPart.PointAtStart)
            bridgePoints.Add(pointB)
            bridgePoints.Add(secondPart.PointAtStart)

            ' firstPart runs away from the gap, so its start tangent is reversed to point into it;
            ' secondPart's start tangent already matches the bridge's direction where the bridge
            ' ends.
            Dim startTangent As Vector3d = firstPart.TangentAtStart
            startTangent.Reverse()
            Dim endTangent As Vector3d = secondPart.TangentAtStart

            ' The bridge is degree 3 through three points with chord-length knots, and its end
            ' tangents are fixed so it meets both parts smoothly.
            Dim bridge As Curve = Curve.CreateInterpolatedCurve(bridgePoints, 3, CurveKnotStyle.Chord, startTangent, endTangent)

            ' The first joined curve is taken as the result; it is added before the original is
            ' deleted quietly.
            firstCurve = Curve.JoinCurves(New Curve() {firstPart, secondPart, bridge})(0)
            doc.Objects.AddCurve(firstCurve)
            doc.Objects.Delete(firstId, True)
        ElseIf snapMode = StringTable.GetString(62023) Then
            Dim pieces As Curve() = firstCurve.Split(paramA)
            If pieces Is Nothing OrElse pieces.Length < 2 Then Return Result.Failure
            ' The second curve is split before the first is replaced, so a failed split leaves
            ' both curves unchanged.
            Dim otherPieces As Curve() = secondCurve.Split(paramB)
            If otherPieces Is Nothing OrElse otherPieces.Length < 2 Then Return Result.Failure
            If pieces(0).PointAtEnd.DistanceTo(pointA) < pieces(0).PointAtStart.DistanceTo(pointA) Then pieces(0).Reverse()
            If pieces(1).PointAtEnd.DistanceTo(pointA) < pieces(1).PointAtStart.DistanceTo(pointA) Then pieces(1).Reverse()

            pieces(0).DivideByLength(gapSize / 2, False, divisionPoints)
            pieces(0).ClosestPoint(divisionPoints(0), splitParam)
            Dim firstPart As Curve = pieces(0).Split(splitParam)(1)

            pieces(1).DivideByLength(gapSize / 2, False, divisionPoints)
            pieces(1).ClosestPoint(divisionPoints(0), splitParam)
            Dim secondPart As Curve = pieces(1).Split(splitParam)(1)

            Dim bridgePoints As New List(Of Point3d)
            bridgePoints.Add(firstPart.PointAtStart)
            bridgePoints.Add(midPoint)
            bridgePoints.Add(secondPart.PointAtStart)

            Dim startTangent As Vector3d = firstPart.TangentAtStart
            startTangent.Reverse()
            Dim endTangent As Vector3d = secondPart.TangentAtStart

            Dim bridge As Curve = Curve.CreateInterpolatedCurve(bridgePoints, 3, CurveKnotStyle.Chord, startTangent, endTangent)

            firstCurve = Curve.JoinCurves(New Curve() {firstPart, secondPart, bridge})(0)
            doc.Objects.AddCurve(firstCurve)
            doc.Objects.Delete(firstId, True)

            ' The second curve's pieces are oriented and cut the same way around pointB, and its
            ' bridge passes through the same midpoint, so both rebuilt curves meet there.
            If otherPieces(0).PointAtEnd.DistanceTo(pointB) < otherPieces(0).PointAtStart.DistanceTo(pointB) Then otherPieces(0).Reverse()
            If otherPieces(1).PointAtEnd.DistanceTo(pointB) < otherPieces(1).PointAtStart.DistanceTo(pointB) Then otherPieces(1).Reverse()

            otherPieces(0).DivideByLength(gapSize / 2, False, divisionPoints)
            otherPieces(0).ClosestPoint(divisionPoints(0), splitParam)
            Dim otherFirstPart As Curve = otherPieces(0).Split(splitParam)(1)

            otherPieces(1).DivideByLength(gapSize / 2, False, divisionPoints)
            otherPieces(1).ClosestPoint(divisionPoints(0), splitParam)
            Dim otherSecondPart As Curve = otherPieces(1).Split(splitParam)(1)

            bridgePoints = New List(Of Point3d)
            bridgePoints.Add(otherFirstPart.PointAtStart)
            bridgePoints.Add(midPoint)
            bridgePoints.Add(otherSecondPart.PointAtStart)

            startTangent = otherFirstPart.TangentAtStart
            startTangent.Reverse()
            endTangent = otherSecondPart.TangentAtStart

            bridge = Curve.CreateInterpolatedCurve(bridgePoints, 3, CurveKnotStyle.Chord, startTangent, endTangent)

            secondCurve = Curve.JoinCurves(New Curve() {otherFirstPart, otherSecondPart, bridge})(0)
            doc.Objects.AddCurve(secondCurve)
            doc.Objects.Delete(secondId, True)
        End If

        ' Logs the first curve's split parameter under the command name.
        CommandLog.Write(CStr(paramA), Me.EnglishName)
        doc.Views.Redraw()
        Return Result.Success
    End Function
End Class
