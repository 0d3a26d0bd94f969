' Computes 2D foot measurements from landmark points, resets and re-poses the foot in the Rhino
' document, and slides it along X to line up with the last's heel. All three routines share the
' Foot's landmark fields. Measure2DFoot derives lengths, widths, the ball angle and the ball
' centre from these fields. Adjust2DFootPosture restores the landmarks from their stored original
' copies and repeatedly runs scripted commands until the heel and toe heights reach their targets.
' Position2DFoot then translates the foot object and every landmark by one shared vector.
' BallCenterStart is first set in Measure2DFoot, which must therefore run before
' Adjust2DFootPosture reads it.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Partial Public Class Foot
    Public Function Measure2DFoot(doc As RhinoDoc) As Boolean
        ' Foot length is the toe's X coordinate, so it is measured from the X origin along the
        ' foot axis.
        Me.FootLength = Me.ToePoint.X
        ' Widths use only Y, with the X axis as the centre line. For example, medial Y 45 and
        ' lateral Y -50 give a ball width of 95, a medial width of 45 and a lateral width of 50.
        Me.BallWidth = Math.Abs(Me.MedialBallPoint.Y - Me.LateralBallPoint.Y)
        Me.MedialBallWidth = Math.Abs(Me.MedialBallPoint.Y)
        Me.LateralBallWidth = Math.Abs(Me.LateralBallPoint.Y)
        ' Straight 3D distance between the ball points, so it is never shorter than BallWidth.
        Me.BallLength = Me.MedialBallPoint.DistanceTo(Me.LateralBallPoint)
        Dim ballLine As New Line(Me.MedialBallPoint, Me.LateralBallPoint)
        Dim ballVector As Vector3d = Me.MedialBallPoint - Me.LateralBallPoint
        ' Angle in radians between the ball line and the +X axis.
        Me.BallAngle = Vector3d.VectorAngle(ballVector, New Vector3d(1, 0, 0))
        If Me.BallAngle < 0 Then Me.BallAngle = -Me.BallAngle
        ' Axis segment starting at the origin; the sign of Direction decides whether it runs
        ' toward +X or -X.
        Dim axisLine As New Line(New Point3d(0, 0, 0), New Point3d(Me.Direction * Constants.GetDouble(42), 0, 0))
        ' PointA is the crossing point on the ball line. At least one crossing with the axis
        ' segment must exist, or indexing the empty result fails. Tolerances come from the active
        ' document, not from the doc argument.
        Me.BallCenter = Intersection.CurveCurve(ballLine.ToNurbsCurve(), axisLine.ToNurbsCurve(), RhinoDoc.ActiveDoc.ModelAbsoluteTolerance, RhinoDoc.ActiveDoc.ModelAbsoluteTolerance)(0).PointA
        ' Kept so Adjust2DFootPosture can put the ball centre back to this measured value.
        Me.BallCenterStart = New Point3d(Me.BallCenter)
        Me.BallCenterX = Me.BallCenter.X
        Me.InstepLength = New Line(Me.InstepStart, Me.InstepEnd).Length
        Me.ReferenceLengthA = Me.ReferenceLength * Constants.GetDouble(200)
        Me.ReferenceLengthB = Me.ReferenceLength * Constants.GetDouble(201)
        Me.ReferenceLengthC = Me.ReferenceLength * Constants.GetDouble(202)
        Me.MeasureMean = (Me.MeasureA + Me.MeasureB) / Constants.GetDouble(1)
        ' Offsets take the sign of Direction, so they point the same way as the foot axis.
        Me.OffsetA = Constants.GetDouble(203) * Me.Direction
        Me.OffsetB = Constants.GetDouble(204) * Me.Direction
        Me.OffsetC = Constants.GetDouble(205) * Me.Direction
        ' Shift accumulators start at zero on every measurement; only the limit comes from a
        ' constant.
        Me.ShiftA = 0
        Me.ShiftB = 0
        Me.ShiftLimit = Constants.GetDouble(118)
        Me.ShiftC = 0
        Me.ShiftD = 0
        Return True
    End Function

    Public Function Adjust2DFootPosture(doc As RhinoDoc) As Boolean
        ' Redraw stays off until the end of the method, so the scripted steps below do not repaint
        ' the view one by one.
        doc.Views.RedrawEnabled = False
        RhinoDoc.ActiveDoc.Views.ActiveView.Maximized = True
        ' Saves the user's current view under a name; it is restored just before returning.
        doc.NamedViews.Add(Strings.GetString(34188), Session.Current.View.ActiveViewportID)
        Dim footLast As Last = Session.Current.Last
        Dim settings As DocumentSettings = Session.Current.Settings
        ' Each run restarts from the original landmarks, so repeated calls do not build up earlier
        ' adjustments.
        Me.MedialBallPoint = New Point3d(Me.OriginalMedialPoint)
        Me.LateralBallPoint = New Point3d(Me.OriginalLateralPoint)
        Me.ArchPoint = New Point3d(Me.ArchPointOriginal)
        Me.HeelPoint = New Point3d(Me.OriginalHeelPoint)
        Me.ArchEndPoint = New Point3d(Me.ArchEndPointOriginal)
        Me.InstepStart = New Point3d(Me.InstepStartOriginal)
        Me.InstepEnd = New Point3d(Me.InstepEndOriginal)
        Me.ToePoint = New Point3d(Me.OriginalToePoint)
        Me.AnklePoint = New Point3d(Me.AnklePointOriginal)
        Me.BallCenter = New Point3d(Me.BallCenterStart)
        settings.Preview.Visible = False
        settings.Preview.Refresh()
        ' The current foot object is removed and the original object becomes the active foot.
        doc.Objects.Delete(Me.FootObjectId, True)
        Me.ActiveFootId = Me.OriginalFootId
        Me.FootGeometry = doc.Objects.FindGeometry(Me.OriginalFootId)
        Dim footObject As RhinoObject = doc.Objects.Find(Me.FootObjectId)
        If footObject IsNot Nothing Then
            Dim footLayer As Integer = doc.Layers.Find(Strings.GetString(34278), True)
            footObject.Attributes.Name = Strings.GetString(34265)
            ' Layers.Find returns a negative index when the layer is missing, in which case the
            ' layer is left unchanged.
            If Not footLayer < 0 Then footObject.Attributes.LayerIndex = footLayer
            footObject.CommitChanges()
        End If
        Dim originalObject As RhinoObject = doc.Objects.Find(Me.OriginalFootId)
        If originalObject IsNot Nothing Then
            Dim originalLayer As Integer = doc.Layers.Find(Strings.GetString(40894), True)
            originalObject.Attributes.Name = Strings.GetString(40832)
            If Not originalLayer < 0 Then originalObject.Attributes.LayerIndex = originalLayer
            originalObject.CommitChanges()
        End If
        doc.Views.Redraw()
        ' Puts the viewport into a plan view at the origin, then saves and restores it by name so
        ' later scripted commands work in that view.
        Session.Current.View.ActiveViewport.SetToPlanView(New Point3d(0, 0, 0), New Vector3d(Constants.GetDouble(27), 0, 0), New Vector3d(0, 1, 0), False)
        RhinoDoc.ActiveDoc.Views.ActiveView.Maximized = True
        doc.NamedViews.Add(Strings.GetString(40935), Session.Current.View.ActiveViewportID)
        Dim planViewIndex As Integer = doc.NamedViews.FindByName(Strings.GetString(40935))
        doc.NamedViews.Restore(planViewIndex, Session.Current.View, False)
        RhinoDoc.ActiveDoc.Views.ActiveView.ActiveViewport.ZoomExtents()
        ' Temporary point objects are added so the scripted commands move them along with the
        ' foot. Their positions are read back below and the points are deleted afterwards.
        Me.MedialBallPointId = doc.Objects.AddPoint(Me.MedialBallPoint)
        Me.LateralBallPointId = doc.Objects.AddPoint(Me.LateralBallPoint)
        Me.HeelPointId = doc.Objects.AddPoint(Me.HeelPoint)
        Me.ToePointId = doc.Objects.AddPoint(Me.ToePoint)
        Me.ReferencePointId = doc.Objects.AddPoint(Me.ReferencePoint)
        Me.BallCenterId = doc.Objects.AddPoint(Me.BallCenter)
        ' This attributes object is reused later, under another name, for the toe point.
        Dim attributes As New ObjectAttributes
        attributes.Name = Strings.GetString(40946)
        doc.Objects.ModifyAttributes(Me.HeelPointId, attributes, True)
        Dim difference As Double = 0
        ' Runs a command that uses the medial ball X, a second X offset by Direction toward the
        ' heel, and the heel height target.
        RhinoApp.RunScript(CStr(Strings.GetString(40917) & Me.MedialBallPoint.X.ToString(Me.NumberFormat) & Strings.GetString(39593) & (Me.MedialBallPoint.X - Me.Direction * Constants.GetDouble(14)).ToString(Me.NumberFormat) & Strings.GetString(39590) & Me.HeelHeight.ToString(Me.NumberFormat) & Strings.GetString(39624)), False)
        Me.HeelPoint = TryCast(doc.Objects.FindId(Me.HeelPointId).Geometry, Rhino.Geometry.Point).Location
        difference = Me.HeelHeight - Me.HeelPoint.Z
        ' Each further run passes only the remaining error, not the full target. For example, with
        ' a target of 25 and a heel Z of 24 after the first run, the next run uses 1. The loop
        ' repeats until the error is below the constant.
        Do Until Math.Abs(difference) < Constants.GetDouble(14)
            RhinoApp.RunScript(CStr(Strings.GetString(40917) & Me.MedialBallPoint.X.ToString(Me.NumberFormat) & Strings.GetString(39593) & (Me.MedialBallPoint.X - Me.Direction * Constants.GetDouble(14)).ToString(Me.NumberFormat) & Strings.GetString(39590) & difference.ToString(Me.NumberFormat) & Strings.GetString(39624)), False)
            Me.HeelPoint = TryCast(doc.Objects.FindId(Me.HeelPointId).Geometry, Rhino.Geometry.Point).Location
            difference = Me.HeelHeight - Me.HeelPoint.Z
        Loop
        attributes.Name = Strings.GetString(39638)
        doc.Objects.ModifyAttributes(Me.ToePointId, attributes, True)
        difference = 0
        ' Toe adjustment uses an X offset to the opposite side of the ball from the heel step,
        ' plus the toe X and the toe spring target.
        RhinoApp.RunScript(CStr(Strings.GetString(39480) & Me.MedialBallPoint.X.ToString(Me.NumberFormat) & Strings.GetString(39593) & (Me.MedialBallPoint.X + Me.Direction * Constants.GetDouble(14)).ToString(Me.NumberFormat) & Strings.GetString(39348) & Me.ToePoint.X.ToString(Me.NumberFormat) & Strings.GetString(39215) & Me.ToeSpring.ToString(Me.NumberFormat) & Strings.GetString(39624)), False)
        Me.ToePoint = TryCast(doc.Objects.FindId(Me.ToePointId).Geometry, Rhino.Geometry.Point).Location
        difference = Me.ToeSpring - Me.ToePoint.Z
        Do Until Math.Abs(difference) < Constants.GetDouble(14)
            RhinoApp.RunScript(CStr(Strings.GetString(39480) & Me.MedialBallPoint.X.ToString(Me.NumberFormat) & Strings.GetString(39593) & (Me.MedialBallPoint.X + Me.Direction * Constants.GetDouble(14)).ToString(Me.NumberFormat) & Strings.GetString(39348) & Me.ToePoint.X.ToString(Me.NumberFormat) & Strings.GetString(39215) & difference.ToString(Me.NumberFormat) & Strings.GetString(39624)), False)
            Me.ToePoint = TryCast(doc.Objects.FindId(Me.ToePointId).Geometry, Rhino.Geometry.Point).Location
            difference = Me.ToeSpring - Me.ToePoint.Z
        Loop
        ' All three points are read back after both adjustments, so the stored values reflect the
        ' final posture. The ball centre is read back only here.
        Me.HeelPoint = TryCast(doc.Objects.FindId(Me.HeelPointId).Geometry, Rhino.Geometry.Point).Location
        Me.ToePoint = TryCast(doc.Objects.FindId(Me.ToePointId).Geometry, Rhino.Geometry.Point).Location
        Me.BallCenter = TryCast(doc.Objects.FindId(Me.BallCenterId).Geometry, Rhino.Geometry.Point).Location
        doc.Objects.Delete(Me.MedialBallPointId, True)
        doc.Objects.Delete(Me.LateralBallPointId, True)
        doc.Objects.Delete(Me.HeelPointId, True)
        doc.Objects.Delete(Me.ToePointId, True)
        doc.Objects.Delete(Me.ReferencePointId, True)
        doc.Objects.Delete(Me.BallCenterId, True)
        Dim savedViewIndex As Integer = doc.NamedViews.FindByName(Strings.GetString(34188))
        doc.NamedViews.Restore(savedViewIndex, Session.Current.View, False)
        RhinoDoc.ActiveDoc.Views.ActiveView.ActiveViewport.ZoomExtents()
        doc.Views.RedrawEnabled = True
        Return True
    End Function

    Public Sub Position2DFoot(doc As RhinoDoc)
        Dim footLast As Last = Session.Current.Last
        Dim currentFoot As Foot = Session.Current.Foot
        Dim settings As DocumentSettings = Session.Current.Settings
        ' Only X is shifted: last heel X minus foot heel X, minus the clearance term and offset,
        ' plus the size-scaled allowance. For example, 10 - 4 - 1 - 2 + 3 = 6.
        Dim shift As New Vector3d(footLast.HeelPoint.X - Me.HeelPoint.X - settings.Clearance / Constants.GetDouble(1) - settings.Offset + footLast.Allowance * SizeFactor(footLast.Size), 0, 0)
        Dim xform As Transform = Transform.Translation(shift)
        ' The transform replaces the object, and the new object's id becomes the active foot.
        Me.ActiveFootId = doc.Objects.Transform(Me.FootObjectId, xform, True)
        ' Every landmark gets the same shift, so the points stay consistent with the moved foot
        ' geometry.
        Me.BallCenter = Me.BallCenter + shift
        Me.MedialBallPoint = Me.MedialBallPoint + shift
        Me.LateralBallPoint = Me.LateralBallPoint + shift
        Me.HeelPoint = Me.HeelPoint + shift
        Me.InstepStart = Me.InstepStart + shift
        Me.InstepEnd = Me.InstepEnd + shift
        Me.ToePoint = Me.ToePoint + shift
        Me.AnklePoint = Me.AnklePoint + shift
        Me.ArchPoint = Me.ArchPoint + shift
        Me.ArchEndPoint = Me.ArchEndPoint + shift
    End Sub

    Public Function Expand2D(doc As RhinoDoc) As Boolean
    End Function
End Class
