' Slices the active Last's brep with a plane that is stepped along X, and turns each slice into a
' pipe. After the licence and orthotic-count checks, a frame is built from the center line's
' tangent at one point and offset. That frame is then moved once per loop pass before each
' intersection. Each section is joined, rebuilt as a degree-3 curve and added to the document
' together with its pipe.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("f8991d5b-56fd-46a7-b5e0-3acdd157028c")>
    Public Class RenderComponents
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' Set by the constructor; stays Nothing until Rhino creates the command.
        ''' </summary>
        Private Shared _instance As RenderComponents
        Public Shared ReadOnly Property Instance As RenderComponents
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return StringTable.GetString(4538)
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            Dim centerCurve As Curve
            Dim startPoint As Point3d
            Dim curveParameter As Double
            Dim tangent As Vector3d, normal As Vector3d, binormal As Vector3d
            Dim slicePlane As Plane
            Dim planeNormal As Vector3d, offset As Vector3d
            Dim sectionCurves As Curve() = Nothing
            Dim pipe As Brep
            Dim offsetPoint As Point3d

            ' A failed licence check calls InitializeLicense and ends the command without touching
            ' the document.
            If SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()) = False Then

                SingletonHolder472.InitializeLicense(SingletonHolder455.GetPlugIn())

                Return Result.Failure
            End If

            ' These UI changes happen before the orthotic-count check, so they remain even when
            ' that check ends the command.
            SingletonHolder473.SetAdvancedViewportOn(SingletonHolder455.GetPlugIn(), False)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetResumeButton(SingletonHolder455.GetPlugIn().m_UserControl), True)

            If SingletonHolder477.HasInvalidOrthoticCount(SingletonHolder476.GetActiveDocumentSettings(SingletonHolder455.GetPlugIn())) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(4424), MsgBoxStyle.OkOnly, StringTable.GetString(11915))
                Return Result.Failure
            End If

            centerCurve = CurveConverter3.ToCurve(CenterLineReader.GetCenterLine(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())))
            CurveDisposer.Apply(centerCurve)
            startPoint = CurveParameterPoint.PointAt(centerCurve, IntTable.GetDouble(157))
            CurveParameterFinder.ClosestPoint(centerCurve, startPoint, curveParameter)
            ' Y comes from a table value instead of the tangent, so only the tangent's X and Z
            ' shape the frame.
            tangent = New Vector3d(VectorAxisClassifierA.GetX(NumberConverter.TangentAt(centerCurve, curveParameter)), IntTable.GetDouble(13), VectorAxisClassifierC.GetZ(NumberConverter.TangentAt(centerCurve, curveParameter)))
            ' normal starts as a copy of tangent, since Vector3d is a structure, and is then
            ' turned about the Z axis. Swapping the cross-product operands would flip binormal.
            normal = tangent
            VectorMath.Rotate(normal, IntTable.GetDouble(129), UnitVectorProvider.GetZAxis())
            binormal = CrossProductCalculator.Cross(normal, tangent)
            ' normal becomes the plane's X axis and binormal its Y axis.
            slicePlane = New Plane(startPoint, normal, binormal)
            planeNormal = FrameVectorCalc.GetAxis(slicePlane)
            ' The axis is reversed, so the offset runs against the plane's normal.
            VectorNormalizer.Normalize(planeNormal)
            offset = VectorScaler3.Scale(IntTable.GetDouble(159), planeNormal)
            offsetPoint = MidpointCalculator.Offset(startPoint, offset)
            PlaneShifter.Shift(slicePlane, offset)
            PlaneShifter.Shift(slicePlane, New Vector3d(IntTable.GetDouble(116), IntTable.GetDouble(13), IntTable.GetDouble(13)))

            ' The bound is inclusive, so there are table-count-plus-one passes. The plane moves
            ' before each intersection, so no slice is taken at the position set up above.
            For sliceIndex As Integer = 0 To IntTable.GetInt(77)
                PlaneShifter.Shift(slicePlane, New Vector3d(IntTable.GetDouble(28), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                Dim intersectionPoints As Point3d() = Nothing
                BrepCurveIntersector.Intersect(LastBrepReader.GetBrep(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())), slicePlane, IntTable.GetDouble(16), sectionCurves, intersectionPoints)

                ' A plane that misses the brep gives no curves, and that pass adds nothing.
                If sectionCurves IsNot Nothing AndAlso sectionCurves.Length > 0 Then
                    ' Only the first joined curve is kept; any further loops of the same section
                    ' are dropped.
                    Dim sectionCurve As Curve = CurveArrayJoiner.Join(sectionCurves)(0)
                    sectionCurve = CurveOffsetter.Rebuild(sectionCurve, IntTable.GetInt(38), 3, False)
                    pipe = PipeBuilder.CreatePipe(sectionCurve, IntTable.GetDouble(28), False, PipeCapMode.None, False, IntTable.GetDouble(16), IntTable.GetDouble(10))(0)
                    BrepAdder.AddBrep(DocumentAccess2.GetObjects(doc), pipe)
                    CurveAdder.AddCurve(DocumentAccess2.GetObjects(doc), sectionCurve)
                End If

                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
            Next

            ' Success is returned even when no pass produced a section.
            Return Result.Success
        End Function

    End Class
End Namespace
