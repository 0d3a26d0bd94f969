' Guides the user through marking landmarks on a foot scan mesh and moves the mesh so that three
' of those landmarks lie on the world XY plane. It then draws construction points and lines and
' reports lengths in message boxes. An option toggle chosen first sets the point order for the
' plane, which decides which side of the scan faces +Z. The picked points are re-added after the
' move. The toe-to-E axis and the inside point then place a vertical probe line, and the nearest
' mesh hit along that line gives the first reported length.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.DocObjects
Imports Rhino.Input.Custom

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("a93d8ad0-5b03-4f23-8147-1805975ecac6"),
     CommandStyle(Style.ScriptRunner)>
    Public Class AnalyzePlantarFootScan
        Inherits Command

        Private Shared m_instance As AnalyzePlantarFootScan

        Public Sub New()
            m_instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As AnalyzePlantarFootScan
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "SolnetiaAnalyzePlantarFootScan"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result

            'Precheck
            If Not BrariRexPlugIn.Instance.CheckLicense() Then
                ' A refused licence check shows its message and returns Failure.
                BrariRexPlugIn.Instance.Preview()
                Return Result.Failure
            End If
            BrariRexPlugIn.Instance.IsSuspended = False
            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

            ' While the document settings report an edit in progress, the command shows a message
            ' and stops with Failure before asking for any input.
            If BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing Then
                MsgBox("The license is not valid.", MsgBoxStyle.OkOnly, Nothing)
                Return Result.Failure
            End If

#Region "Get footscan"
            Dim gopt = New Rhino.Input.Custom.GetOption()
            gopt.SetCommandPrompt("The toe the echo")
            ' The toggle starts True; its final value chooses the point order used to build the
            ' plane further down.
            Dim direction As Rhino.Input.Custom.OptionToggle = New Rhino.Input.Custom.OptionToggle(True, "D", "U")
            gopt.AddOptionToggle("TE", direction)

            ' Each option click toggles the value and prompts again. The result that ends the loop
            ' is not tested, so the command goes on to mesh selection either way.
            While (gopt.Get() = GetResult.Option)

            End While

            Dim zAxisDirection = direction.CurrentValue

            Dim objref As Rhino.DocObjects.ObjRef = Nothing

            Dim objrslt As Rhino.Commands.Result = RhinoGet.GetOneObject("Select the scan", False,
                                                                          ObjectType.Mesh,
                                                                          objref)
            If objrslt <> Result.Success OrElse objref Is Nothing Then
                Return objrslt
            End If

            Dim id = objref.ObjectId

            Dim scanMesh As Mesh = TryCast(doc.Objects.FindId(id).Geometry, Mesh)

#End Region

#Region "The toe the inside the outside"

            Dim theToe As Point3d
            Dim theECHO As Point3d
            Dim theIn As Point3d
            Dim theOutt As Point3d

            doc.Views.Redraw()
            ' Each required pick returns Cancel on failure; marker points added by earlier picks
            ' stay in the document.
            If RhinoGet.GetPointOnMesh(id, "The toe", False, theToe) <> Result.Success Then Return Result.Cancel
            Dim toeid As Guid = doc.Objects.AddPoint(theToe)

            doc.Views.Redraw()
            If RhinoGet.GetPointOnMesh(id, "The E", False, theECHO) <> Result.Success Then Return Result.Cancel
            Dim Eid As Guid = doc.Objects.AddPoint(theECHO)

            doc.Views.Redraw()
            If RhinoGet.GetPointOnMesh(id, "The inside", False, theIn) <> Result.Success Then Return Result.Cancel
            Dim Iid As Guid = doc.Objects.AddPoint(theIn)

            doc.Views.Redraw()
            ' This pick may be skipped and its result is ignored. theOutt then keeps its default
            ' of (0,0,0), so the origin test below marks it as missing, and a real pick exactly at
            ' the origin is treated the same way.
            RhinoGet.GetPointOnMesh(id, "The outside", True, theOutt)

            Dim Oid As Guid
            Dim OResult_4 As Boolean

            OResult_4 = False
            If Not (theOutt = Point3d.Origin) Then
                OResult_4 = True
                Oid = doc.Objects.AddPoint(theOutt)
            End If
            doc.Views.Redraw()
#End Region

            Dim pl As Plane

            ' The Plane constructor takes an origin, a point on the X axis and a point in the
            ' plane. Swapping toe and E flips the normal, so the toggle decides which way the scan
            ' faces after the move.
            If zAxisDirection Then
                pl = New Plane(theIn, theToe, theECHO)
            Else
                pl = New Plane(theIn, theECHO, theToe)
            End If

            ' The transform carries pl onto WorldXY, putting theIn at the origin. Applying it to
            ' pl itself makes pl equal WorldXY, so pl.ZAxis below is world Z.
            Dim transf As Transform = Transform.PlaneToPlane(pl, Plane.WorldXY)
            pl.Transform(transf)

            ' With deleteOriginal True the moved mesh becomes a new object with a new id, so its
            ' geometry is looked up again from that id.
            id = doc.Objects.Transform(id, transf, True)
            scanMesh = TryCast(doc.Objects.FindId(id).Geometry, Mesh)
            ' The markers are replaced by points at their moved positions. theOutt is moved even
            ' when it was not picked, but it is only used when OResult_4 is True.
            doc.Objects.Delete(toeid, True)
            doc.Objects.Delete(Eid, True)
            doc.Objects.Delete(Iid, True)
            If OResult_4 Then doc.Objects.Delete(Oid, True)
            theToe = transf * theToe
            theECHO = transf * theECHO
            theIn = transf * theIn
            theOutt = transf * theOutt

            toeid = doc.Objects.AddPoint(theToe)
            Eid = doc.Objects.AddPoint(theECHO)
            Iid = doc.Objects.AddPoint(theIn)
            If OResult_4 Then Oid = doc.Objects.AddPoint(theOutt)
            doc.Views.Redraw()

#Region "Get the foot axis"

            Dim footAxis As Line = New Line(theToe, theECHO)
            doc.Objects.AddLine(footAxis)

            Dim vComp As Point3d
            ' vComp lies on the axis at a fraction of its length given by the ratio of two table
            ' values.
            vComp = footAxis.ToNurbsCurve().PointAtLength(footAxis.Length * IntTable.GetDouble(21) / IntTable.GetDouble(58))
            doc.Objects.AddPoint(vComp)

            Dim vComp_end As Line = New Line(theIn, vComp)
            doc.Objects.AddLine(vComp_end)

            Dim vEcho As Point3d
            ' vEcho lies on the segment from theIn to vComp, at that segment's length divided by a
            ' table value.
            vEcho = vComp_end.ToNurbsCurve().PointAtLength(vComp_end.Length / IntTable.GetDouble(1))
            doc.Objects.AddPoint(vEcho)

            Dim zAxis As Vector3d = pl.ZAxis
            zAxis.Unitize()

            Dim shiftedAxis As Line
            ' The probe starts at vEcho and runs along world Z for a table-given length.
            shiftedAxis = New Line(vEcho, zAxis, IntTable.GetDouble(0))

            ' Only hits closer than this limit are taken. Each accepted distance becomes the
            ' new limit for later hits.
            Dim lenralgnt As Double = IntTable.GetInt(35)
            Dim faceIds As Integer() = Nothing
            Dim _meshIntPointArray() As Point3d = Rhino.Geometry.Intersect.Intersection.MeshLine(scanMesh,
                                                                                                 shiftedAxis, faceIds)
            Dim arcPoint As Point3d = Point3d.Unset

            ' With no hit inside the limit, arcPoint stays unset and no measurement is drawn.
            For i1 As Integer = 0 To _meshIntPointArray.Length - 1
                ' Suppose the hits lie at 12, 5 and 8 and the starting limit is above 12. Then 12
                ' is taken first, 5 replaces it and 8 is rejected, so the nearest hit wins.
                If _meshIntPointArray(i1).DistanceTo(shiftedAxis.ToNurbsCurve().PointAtStart) < lenralgnt Then
                    lenralgnt = _meshIntPointArray(i1).DistanceTo(shiftedAxis.ToNurbsCurve().PointAtStart)
                    arcPoint = _meshIntPointArray(i1)
                End If
            Next

            If arcPoint.IsValid Then
                doc.Objects.AddPoint(arcPoint)
                Dim angleMeasure As Line = New Line(shiftedAxis.ToNurbsCurve().PointAtStart, arcPoint)
                doc.Objects.AddLine(angleMeasure)

                Dim measuredLength As Double = angleMeasure.Length

                MsgBox("郭长度  " & Math.Round(measuredLength, 1), MsgBoxStyle.OkOnly, "足弓指数")
            End If
#End Region

#Region "The medial arc height"
            ' This is the length of the segment from theIn to vComp, and it is reported whether or
            ' not a probe hit was found.
            Dim alen As Double = vComp_end.Length
            MsgBox("足长 " & Math.Round(alen, 1), MsgBoxStyle.OkOnly, "足弓指数")

            If OResult_4 Then
                ' The base takes the outside point's X and Y with a table-given Z, and the
                ' reported length runs from there to vComp.
                Dim heightBase As Point3d = New Point3d(theOutt.X, theOutt.Y, IntTable.GetDouble(13))
                Dim heightLine As Line = New Line(heightBase, vComp)
                doc.Objects.AddLine(heightLine)
                MsgBox("内侧足弓高 " & Math.Round(heightLine.Length, 1), MsgBoxStyle.OkOnly, "足弓指数")
            End If
#End Region
            ' Success is returned even when no probe hit was found or the outside point was
            ' skipped.
            Return Result.Success
        End Function

    End Class
End Namespace
