' Measures a foot mesh in the Rhino document. SplitFoot cuts the mesh with a plane and keeps the
' piece that reaches lowest in Z. Orient3DFoot moves the mesh and every reference point into a
' frame with its origin at the heel and the heel-to-toe direction as X. Measure3DFoot reads X and
' Y coordinates of those points directly as distances, so its linear measures only make sense in
' such a frame. When girths are requested, it cuts PodologyMesh with planes placed from those
' points and stores the lengths of the resulting sections.
Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

'Progetto: BrariRex

Partial Public Class Foot


#Region "Funzioni"

    ''' <summary>
    ''' Returns the split piece whose bounding box has the lowest minimum Z, or Nothing when no
    ''' piece's lowest Z falls below the starting threshold.
    ''' </summary>
    Public Function SplitFoot() As Mesh

        Dim DistanceFromZero As Double
        Dim SpezzatiMesh As Mesh() 'array of meshes used to store meshes resulting from spliting operations on master mesh (original foot). Resulting array from Split() func
        Dim DistantePiugrande_mesh As Mesh
        Dim DistanzaMaxDiZ As Double
        Dim DistanzaTemporanea As Double
        Dim MeshTemp As Mesh 'variable used as a temporary stor
        Dim RettangoloBB As BoundingBox
        Dim PuntoZ0 As Point3d
        Dim SpezzatiZdaZmenoZero As Mesh()
        Dim i As Integer
        Dim ControlCondition As Boolean

        ' DistanceFromZero ends up as the mesh's X extent, Max.X minus Min.X; for example, a box
        ' from X = 10 to X = 250 gives 240.
        RettangoloBB = Me.PodologyMesh.GetBoundingBox(False)
        PuntoZ0 = RettangoloBB.Max
        DistanceFromZero = PuntoZ0.X
        RettangoloBB = Me.PodologyMesh.GetBoundingBox(False)
        PuntoZ0 = RettangoloBB.Min
        DistanceFromZero = DistanceFromZero - PuntoZ0.X

        'Serve per effettuare uno split del piede in modo che il tacco diventi piatto
        SpezzatiMesh = Me.PodologyMesh.Split(New Plane(New Point3d(Constants.GetDouble(13), Constants.GetDouble(13), DistanceFromZero * Constants.GetDouble(2)), New Vector3d(Constants.GetDouble(13), Constants.GetDouble(13), Constants.GetDouble(21))))

        ' The cut plane above sets its origin height to that extent times constant 2, so the cut
        ' height scales with the foot size. The search threshold starts at constant 20, so only
        ' pieces that reach below it can be picked.
        DistanzaMaxDiZ = Constants.GetDouble(20)

        SpezzatiZdaZmenoZero = SpezzatiMesh

        ' A strict less-than keeps the first piece found when two pieces share the same lowest Z.
        For i = 0 To SpezzatiZdaZmenoZero.Length - 1

            MeshTemp = SpezzatiZdaZmenoZero(i)

            RettangoloBB = MeshTemp.GetBoundingBox(False)

            PuntoZ0 = RettangoloBB.Min

            DistanzaTemporanea = PuntoZ0.Z

            ControlCondition = DistanzaTemporanea < DistanzaMaxDiZ

            If ControlCondition Then
                DistanzaMaxDiZ = DistanzaTemporanea
                DistantePiugrande_mesh = MeshTemp
            End If

        Next

        Return DistantePiugrande_mesh

    End Function


    ''' <summary>
    ''' Builds a plane at HeelPoint whose X direction is toe minus heel and whose Y direction is the
    ''' Z axis crossed with it. It then maps world coordinates into that plane, so the heel lands at
    ''' the origin and the toe on the positive X axis.
    ''' </summary>
    Public Function Orient3DFoot() As Boolean
        'GENERAL CONVERSION FROM RHINO TO GLOBAL CARTESIAN SYSTEM

        Dim YaxisUnit As Vector3d
        Dim XaxisUnit As Vector3d
        Dim ConversionGenericPlane As Plane
        Dim TransformMatrix As Rhino.Geometry.Transform

        ' Despite its name, this vector becomes the plane's X direction and not its Y.
        YaxisUnit = Me.ToePoint - Me.HeelPoint

        ' Crossing Z with the heel-to-toe vector gives a horizontal vector at right angles to it.
        ' This keeps the plane's normal pointing up when heel and toe are level.
        XaxisUnit = Vector3d.CrossProduct(Vector3d.ZAxis, YaxisUnit)

        ConversionGenericPlane = New Plane(Me.HeelPoint, YaxisUnit, XaxisUnit)

        ' ChangeBasis from WorldXY to the heel plane rewrites each world point in heel-plane
        ' coordinates; a point one unit along the heel-to-toe direction becomes (1, 0, 0).
        TransformMatrix = Rhino.Geometry.Transform.ChangeBasis(Plane.WorldXY, ConversionGenericPlane)

        'Then we orient the foot geometry
        Me.PodologyMesh.Transform(TransformMatrix)
        ' The stored mesh is replaced by a copy of the transformed mesh.
        Me.PodologyMesh = CType(Me.PodologyMesh.Duplicate(), Mesh)

        'Then the foot reference points
        Me.CBPoint = TransformMatrix * Me.CBPoint

        ' Every reference point goes through the same matrix as the mesh, so later intersections
        ' of the mesh with planes built from these points still line up.
        Me.BMPPoint = TransformMatrix * Me.BMPPoint

        Me.MF1Point = TransformMatrix * Me.MF1Point

        Me.MF5Point = TransformMatrix * Me.MF5Point

        Me.MFC5Point = TransformMatrix * Me.MFC5Point

        Me.HCRLPoint = TransformMatrix * Me.HCRLPoint

        Me.MFC1Point = TransformMatrix * Me.MFC1Point

        Me.ToePoint = TransformMatrix * Me.ToePoint

        Me.HCRBPoint = TransformMatrix * Me.HCRBPoint

        Me.HeelPoint = TransformMatrix * Me.HeelPoint

        Return False

    End Function

    ''' <summary>
    ''' First derives the linear measures from the reference points, unless
    ''' RetainLinearMeasuresFrom2D keeps the stored values. Then, for non-imperial units with
    ''' MeasureGirths set, it cuts PodologyMesh with planes to get the ball, instep, mid,
    ''' horizontal, waist, long heel and short heel girths. It returns False only when the ball
    ''' plane misses the mesh.
    ''' </summary>
    Public Function Measure3DFoot(ByVal doc As RhinoDoc, ByVal MeasureGirths As Boolean, ByVal RetainLinearMeasuresFrom2D As Boolean) As Boolean

        Dim PlaneCurve3D As Plane
        Dim TempoLine As Line
        Dim DirezionePiede As Vector3d
        Dim InstepPlane As Plane
        Dim MidPlane As Plane
        Dim BestAngle As Integer
        Dim StartAngle As Integer
        Dim EndAngle As Integer
        Dim AngleStep As Integer
        Dim match As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings

        'FLS
        If RetainLinearMeasuresFrom2D = False Then
            ' FLS is taken as FIP2Point's X coordinate, its distance along the heel-to-toe axis
            ' from the heel origin.
            Me.FLS = Me.FIP2Point.X
        End If

        'DELTA X
        If RetainLinearMeasuresFrom2D = False Then
            ' Only the sideways offset counts here. For example, CB at Y = 30 and BMP at Y = −12
            ' give 42.
            Me.DeltaX = Math.Abs(Me.CBPoint.Y - Me.BMPPoint.Y)
        End If

        If RetainLinearMeasuresFrom2D = False Then Me.TraumaLength = Me.CBPoint.DistanceTo(Me.BMPPoint)

        If RetainLinearMeasuresFrom2D = False Then
            Me.CBDistance = Math.Abs(Me.CBPoint.Y)
        End If

        If RetainLinearMeasuresFrom2D = False Then
            Me.BMPDistance = Math.Abs(Me.BMPPoint.Y)
        End If

        'TRAUMA LINE
        TempoLine = New Line(Me.CBPoint, Me.BMPPoint)

        'TRAUMALINE vector
        DirezionePiede = Me.CBPoint - Me.BMPPoint

        'ALPHA ANGLE of TRAUMA LINE
        If RetainLinearMeasuresFrom2D = False Then
            ' VectorAngle gives an unsigned angle between the trauma direction and the constant
            ' vector, with no left or right sign.
            Me.AlphaAngle = Vector3d.VectorAngle(DirezionePiede, New Vector3d(Constants.GetDouble(21), Constants.GetDouble(13), Constants.GetDouble(13)))
            If Me.AlphaAngle < Constants.GetDouble(13) Then Me.AlphaAngle = -Me.AlphaAngle
        End If

        If RetainLinearMeasuresFrom2D = False Then
            ' The reference line runs from a constant point to Length times constant 42 along X,
            ' so its reach grows with foot length.
            Dim YLineForThetaAngle3D As New Line(New Point3d(Constants.GetDouble(13), Constants.GetDouble(13), Constants.GetDouble(13)), New Point3d(Me.Length * Constants.GetDouble(42), Constants.GetDouble(13), Constants.GetDouble(13)))
            ' Only the first crossing is used, so the trauma segment must meet that reference
            ' line. BallAxisPoint, NodeFN1 and NodeFN3 all start from that crossing, and its X is
            ' stored as BallAxisDistance.
            Me.BallAxisPoint = Intersection.CurveCurve(TempoLine.ToNurbsCurve(), YLineForThetaAngle3D.ToNurbsCurve(), RhinoDoc.ActiveDoc.ModelAbsoluteTolerance, RhinoDoc.ActiveDoc.ModelAbsoluteTolerance)(0).PointA

            Me.NodeFN1 = New Point3d(Me.BallAxisPoint)
            Me.NodeFN3 = New Point3d(Me.NodeFN1)

            Me.BallAxisDistance = Me.BallAxisPoint.X
        End If

        'TRAUM DISTANCE
        If RetainLinearMeasuresFrom2D = False Then Me.Traum3DDistance = Me.TraumaLength

        ' With imperial units the method reports success here, after the linear measures and
        ' before any girth is computed.
        If Me.UseImperialUnits Then
            Return True
        Else

            If MeasureGirths Then

                Dim GlobalCurveObj As New ObjectAttributes

                GlobalCurveObj = CType(BrariRexPlugIn.Instance.DocumentSettings.CurveAttributes, ObjectAttributes)

                ' The ball plane passes through MF1Point. It is turned about a vertical-looking
                ' axis toward the MF1–MF5 direction, then tilted about that direction.
                PlaneCurve3D = New Plane(Me.MF1Point, New Vector3d(Constants.GetDouble(21), Constants.GetDouble(13), Constants.GetDouble(13)))

                If BrariRexPlugIn.Instance.FootSettings.IsRightFoot = False Then
                    ' The turn angle is the arctangent of the X-to-Y difference ratio between MF1
                    ' and MF5. If their Y values are equal, the double division gives an infinity
                    ' and Atan returns a quarter turn; if both differences are zero, the result is
                    ' NaN.
                    PlaneCurve3D.Rotate(Math.Atan(-(Me.MF1Point.X - Me.MF5Point.X) / (Me.MF1Point.Y - Me.MF5Point.Y)), New Vector3d(Constants.GetDouble(13), Constants.GetDouble(13), Constants.GetDouble(21)), Me.MF1Point)
                Else
                    PlaneCurve3D.Rotate(Math.Atan(-(Me.MF1Point.X - Me.MF5Point.X) / (Me.MF1Point.Y - Me.MF5Point.Y)), New Vector3d(Constants.GetDouble(13), Constants.GetDouble(13), Constants.GetDouble(21)), Me.MF1Point)
                End If

                ' BallAngle is linear in HeelHeight, using constants 133 and 134, and then scaled
                ' by constant 31 over constant 32.
                Dim BallAngle As Double = (Constants.GetDouble(133) * Me.HeelHeight + Constants.GetDouble(134)) * Constants.GetDouble(31) / Constants.GetDouble(32)

                If BrariRexPlugIn.Instance.FootSettings.IsRightFoot = False Then
                    ' The tilt uses opposite signs for left and right feet, so the same heel
                    ' height tilts the two feet in mirror image about the MF1–MF5 axis.
                    PlaneCurve3D.Rotate(-(BallAngle - Constants.GetDouble(48)), New Vector3d(Me.MF5Point.X - Me.MF1Point.X, Me.MF5Point.Y - Me.MF1Point.Y, Me.MF5Point.Z - Me.MF1Point.Z), Me.MF1Point)
                Else
                    PlaneCurve3D.Rotate(BallAngle - Constants.GetDouble(48), New Vector3d(Me.MF5Point.X - Me.MF1Point.X, Me.MF5Point.Y - Me.MF1Point.Y, Me.MF5Point.Z - Me.MF1Point.Z), Me.MF1Point)
                End If

                Dim IntersectionCurvesPolylineArray As Polyline() = Intersection.MeshPlane(Me.PodologyMesh, PlaneCurve3D)

                ' When the ball plane misses the mesh, a patch of that plane is added to the
                ' document so the user can see where it fell. A message is then shown and the
                ' method stops with False, leaving the later girths untouched.
                If IntersectionCurvesPolylineArray Is Nothing Then
                    doc.Objects.AddSurface(New PlaneSurface(PlaneCurve3D, New Interval(Constants.GetDouble(74), Constants.GetDouble(75)), New Interval(Constants.GetDouble(74), Constants.GetDouble(75))))
                    MsgBox(Strings.GetString(84975), MsgBoxStyle.OkOnly, Strings.GetString(84756))
                    Return False
                End If

                'BALL GIRTH
                Dim ContourCurve As NurbsCurve = IntersectionCurvesPolylineArray(0).ToNurbsCurve()

                ' An open section is closed with a straight chord between its ends, so the girth
                ' counts that gap as a straight line. For example, a 230 mm open section with ends
                ' 20 mm apart measures 250 mm.
                If ContourCurve.IsClosed = False Then
                    Dim ContourClosingLine As New Line(ContourCurve.PointAtStart, ContourCurve.PointAtEnd)
                    Dim ContourCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                    ContourCurves(0) = ContourCurve
                    ContourCurves(1) = ContourClosingLine.ToNurbsCurve()
                    ContourCurve = Curve.JoinCurves(ContourCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                End If

                ' Only the first polyline from the intersection is measured, even when the plane
                ' cuts several separate pieces of the mesh.
                Me.BallGirth = ContourCurve.GetLength()
                GlobalCurveObj.Name = Strings.GetString(84812)

                'INSTEP GIRTH
                Dim InstepAngle As Double = (Constants.GetDouble(131) * Me.HeelHeight + Constants.GetDouble(132)) * Constants.GetDouble(31) / Constants.GetDouble(32)

                ' In VB, comparing a Point3d with Nothing compares it with the default point, so
                ' an instep point lying exactly at the origin also falls to the fallback.
                If Me.InstepPoint <> Nothing And Me.InstepPoint <> Point3d.Unset Then
                    InstepPlane = New Plane(Me.InstepPoint, New Vector3d(Constants.GetDouble(13), Constants.GetDouble(27), Constants.GetDouble(13)), Vector3d.ZAxis)
                Else
                    ' The fallback origin sits ArchLength times constant 212 ahead of the heel
                    ' width center along X.
                    Dim InstepOrigin As New Point3d(Me.HeelWidthCenter.X + Me.ArchLength * Constants.GetDouble(212), Constants.GetDouble(13), Constants.GetDouble(13))
                    InstepPlane = New Plane(InstepOrigin, New Vector3d(Constants.GetDouble(13), Constants.GetDouble(27), Constants.GetDouble(13)), Vector3d.ZAxis)
                End If

                ' The instep plane is tilted about an axis through its own origin. The tilt is
                ' constant 48 minus an angle that is linear in HeelHeight, using constants 131 and
                ' 132.
                InstepPlane.Rotate(Constants.GetDouble(48) - InstepAngle, New Vector3d(Constants.GetDouble(13), Constants.GetDouble(21), Constants.GetDouble(13)), InstepPlane.Origin)

                ' Unlike the ball section, this cut has no Nothing check, so the instep plane has
                ' to cross the mesh.
                Dim InstepCurve As NurbsCurve = Intersection.MeshPlane(Me.PodologyMesh, InstepPlane)(0).ToNurbsCurve()

                If InstepCurve.IsClosed = False Then
                    Dim InstepClosingLine As New Line(InstepCurve.PointAtStart, InstepCurve.PointAtEnd)
                    Dim InstepCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                    InstepCurves(0) = InstepCurve
                    InstepCurves(1) = InstepClosingLine.ToNurbsCurve()
                    InstepCurve = Curve.JoinCurves(InstepCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                End If

                Me.InstepGirth = InstepCurve.GetLength()
                GlobalCurveObj.Name = Strings.GetString(83965)

                'GIRTH BETWEEN BALL AND INSTEP
                Dim GirthsLine As New Line(InstepPlane.Origin, PlaneCurve3D.Origin)
                Dim GirthsLineCurve As NurbsCurve = GirthsLine.ToNurbsCurve()
                ' MidPoint lies on the segment between the instep and ball plane origins, at the
                ' length divided by constant 1.
                Dim MidPoint As Point3d = GirthsLineCurve.PointAt(GirthsLineCurve.GetLength() / Constants.GetDouble(1))

                Dim InstepNormal As Vector3d = InstepPlane.Normal
                ' Both normals are flipped to a non-negative X before averaging. Otherwise two
                ' roughly opposite normals could nearly cancel and give a degenerate mid-plane
                ' normal.
                If InstepNormal.X < Constants.GetDouble(13) Then InstepNormal.Reverse()

                Dim BallNormal As Vector3d = PlaneCurve3D.Normal
                If BallNormal.X < Constants.GetDouble(13) Then BallNormal.Reverse()

                ' MidNormal is the component-wise sum of the two normals divided by constant 1.
                ' The Plane constructor then uses only its direction.
                Dim MidNormal As New Vector3d((InstepNormal.X + BallNormal.X) / Constants.GetDouble(1), (InstepNormal.Y + BallNormal.Y) / Constants.GetDouble(1), (InstepNormal.Z + BallNormal.Z) / Constants.GetDouble(1))

                MidPlane = New Plane(MidPoint, MidNormal)

                Dim MidCurve As NurbsCurve = Intersection.MeshPlane(Me.PodologyMesh, MidPlane)(0).ToNurbsCurve()

                If MidCurve.IsClosed = False Then
                    Dim MidClosingLine As New Line(MidCurve.PointAtStart, MidCurve.PointAtEnd)
                    Dim MidCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                    MidCurves(0) = MidCurve
                    MidCurves(1) = MidClosingLine.ToNurbsCurve()
                    MidCurve = Curve.JoinCurves(MidCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                End If

                Me.MidGirth = MidCurve.GetLength()
                GlobalCurveObj.Name = Strings.GetString(83911)

                'HORIZONTAL GIRTH
                If Me.UseImperialUnits = False Then
                    ' The horizontal girth is the section of the mesh at the height of MFC5Point.
                    Dim HorizontalPlane As New Plane(Me.MFC5Point, Vector3d.ZAxis)
                    Dim HorizontalCurve As NurbsCurve = Intersection.MeshPlane(Me.PodologyMesh, HorizontalPlane)(0).ToNurbsCurve()

                    If HorizontalCurve.IsClosed = False Then
                        Dim HorizontalClosingLine As New Line(HorizontalCurve.PointAtStart, HorizontalCurve.PointAtEnd)
                        Dim HorizontalCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                        HorizontalCurves(0) = HorizontalCurve
                        HorizontalCurves(1) = HorizontalClosingLine.ToNurbsCurve()
                        HorizontalCurve = Curve.JoinCurves(HorizontalCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                    End If

                    Me.HorizontalGirth = HorizontalCurve.GetLength()
                    GlobalCurveObj.Name = Strings.GetString(83759)
                End If

                'WAIST GIRTH
                Dim WaistOrigin As New Point3d(Me.HeelWidthCenter.X + Constants.GetDouble(174) * Me.Length + (Me.ArchLength * Constants.GetDouble(212) - Constants.GetDouble(174) * Me.Length) * Constants.GetDouble(28), Constants.GetDouble(13), Me.HeelWidthCenter.Z)
                ' WaistOrigin's X, set on the line above, has the form a + (b − a)·t. Here a is
                ' constant 174 times Length, b is the instep fallback offset and t is constant 28,
                ' so the waist sits between those two stations.
                Dim WaistPlane As New Plane(WaistOrigin, Vector3d.XAxis)
                ' Plane.Rotate turns about the plane's own origin. The initial constant-213 turn
                ' sets the start of the sweep, and each loop step then adds constant 214
                ' cumulatively.
                WaistPlane.Rotate(Constants.GetDouble(213), Vector3d.YAxis)

                ' WaistGirth changes only when a section is shorter than constant 17, so if no
                ' plane cuts the mesh the previous value stays.
                Dim MinWaistGirth As Double = Constants.GetDouble(17)

                For WaistStep As Integer = 0 To 15
                    ' The 16 steps sweep the plane through 16 successive tilts about Y, keeping
                    ' the shortest closed section as the waist.
                    WaistPlane.Rotate(Constants.GetDouble(214), Vector3d.YAxis)
                    Dim WaistPolylines As Polyline() = Intersection.MeshPlane(Me.PodologyMesh, WaistPlane)
                    If WaistPolylines IsNot Nothing Then
                        If WaistPolylines.Count() > 0 Then
                            Dim WaistCurve As NurbsCurve = WaistPolylines(0).ToNurbsCurve()

                            If WaistCurve.IsClosed = False Then
                                Dim WaistClosingLine As New Line(WaistCurve.PointAtStart, WaistCurve.PointAtEnd)
                                Dim WaistCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                                WaistCurves(0) = WaistCurve
                                WaistCurves(1) = WaistClosingLine.ToNurbsCurve()
                                WaistCurve = Curve.JoinCurves(WaistCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                            End If

                            If WaistCurve.GetLength() < MinWaistGirth Then
                                MinWaistGirth = WaistCurve.GetLength()
                                Me.WaistGirth = MinWaistGirth
                            End If
                        End If
                    End If
                Next

                GlobalCurveObj.Name = Strings.GetString(83724)

                'LONG HEEL GIRTH
                Dim GirthBasePoint As Point3d

                ' The long heel planes pivot about the instep point, or about the highest point of
                ' the instep section when no instep point is set.
                If Me.InstepPoint <> Nothing And Me.InstepPoint <> Point3d.Unset Then
                    GirthBasePoint = New Point3d(Me.InstepPoint)
                Else
                    Dim InstepBox As BoundingBox = InstepCurve.GetBoundingBox(True)
                    Dim InstepTopPlane As New Plane(New Point3d(Constants.GetDouble(13), Constants.GetDouble(13), InstepBox.Max.Z), Vector3d.ZAxis)
                    ' The plane at the instep box's top Z touches the section at its highest
                    ' point. The first intersection event gives that point.
                    GirthBasePoint = Intersection.CurvePlane(InstepCurve, InstepTopPlane, Constants.GetDouble(10))(0).PointA
                End If

                Dim MaxGirth As Double = Constants.GetDouble(37)

                ' Two passes are made. The first is a coarse sweep from constant 16 to constant
                ' 266 in steps of constant 11. The second is a fine sweep one degree of index at a
                ' time, within constant 6 of the best coarse angle. The fine pass depends on
                ' BestAngle from the coarse pass.
                For GirthPass As Integer = 0 To 1
                    If GirthPass = 0 Then
                        StartAngle = Constants.GetInt(16)
                        EndAngle = Constants.GetInt(266)
                        AngleStep = Constants.GetInt(11)
                    Else
                        StartAngle = BestAngle - Constants.GetInt(6)
                        EndAngle = BestAngle + Constants.GetInt(6)
                        AngleStep = 1
                    End If

                    For AngleIndex As Integer = StartAngle To EndAngle Step AngleStep
                        Dim LongHeelPlane As New Plane(GirthBasePoint, Vector3d.XAxis)
                        ' Each angle index is scaled by constant 31 over constant 32 before
                        ' rotating a fresh plane about Y. Unlike the waist sweep, the rotations
                        ' here do not accumulate.
                        LongHeelPlane.Rotate(AngleIndex * Constants.GetDouble(31) / Constants.GetDouble(32), Vector3d.YAxis)

                        Dim LongHeelCurve As NurbsCurve = Intersection.MeshPlane(Me.PodologyMesh, LongHeelPlane)(0).ToNurbsCurve()

                        If LongHeelCurve.IsClosed = False Then
                            Dim LongHeelClosingLine As New Line(LongHeelCurve.PointAtStart, LongHeelCurve.PointAtEnd)
                            Dim LongHeelCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                            LongHeelCurves(0) = LongHeelCurve
                            LongHeelCurves(1) = LongHeelClosingLine.ToNurbsCurve()
                            LongHeelCurve = Curve.JoinCurves(LongHeelCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                        End If

                        Dim LongHeelLength As Double = LongHeelCurve.GetLength()

                        ' The long heel girth is the longest section found. Its curve is also
                        ' kept, because the short heel search starts from it.
                        If LongHeelLength > MaxGirth Then
                            Me.LongHeelGirth = LongHeelLength
                            Me.LongHeelGirthCurve = LongHeelCurve
                            MaxGirth = LongHeelLength
                            BestAngle = AngleIndex
                        End If
                    Next
                Next

                GlobalCurveObj.Name = Strings.GetString(83735)

                'SHORT HEEL GIRTH
                Dim LongHeelBox As BoundingBox = Me.LongHeelGirthCurve.GetBoundingBox(True)
                Dim LongHeelBottomPlane As New Plane(New Point3d(Constants.GetDouble(13), Constants.GetDouble(13), LongHeelBox.Min.Z), Vector3d.ZAxis)
                ' The short heel planes pivot about the lowest point of the long heel curve, found
                ' by cutting it with a plane at its box's minimum Z.
                Dim ShortHeelBasePoint As Point3d = Intersection.CurvePlane(Me.LongHeelGirthCurve, LongHeelBottomPlane, Constants.GetDouble(10))(0).PointA

                ' BestAngle still holds the long heel result here. If no coarse section beats
                ' constant 17, the fine pass centers on the long heel angle.
                Dim MinGirth As Double = Constants.GetDouble(17)

                For GirthPass As Integer = 0 To 1
                    If GirthPass = 0 Then
                        StartAngle = Constants.GetInt(16)
                        EndAngle = Constants.GetInt(266)
                        AngleStep = Constants.GetInt(11)
                    Else
                        StartAngle = BestAngle - Constants.GetInt(6)
                        EndAngle = BestAngle + Constants.GetInt(6)
                        AngleStep = 1
                    End If

                    For AngleIndex As Integer = StartAngle To EndAngle Step AngleStep
                        Dim ShortHeelPlane As New Plane(ShortHeelBasePoint, Vector3d.XAxis)
                        ShortHeelPlane.Rotate(AngleIndex * Constants.GetDouble(31) / Constants.GetDouble(32), Vector3d.YAxis)

                        Dim ShortHeelCurve As NurbsCurve = Intersection.MeshPlane(Me.PodologyMesh, ShortHeelPlane)(0).ToNurbsCurve()

                        If ShortHeelCurve.IsClosed = False Then
                            Dim ShortHeelClosingLine As New Line(ShortHeelCurve.PointAtStart, ShortHeelCurve.PointAtEnd)
                            Dim ShortHeelCurves As Curve() = New Curve(Constants.GetInt(4) - 1) {}
                            ShortHeelCurves(0) = ShortHeelCurve
                            ShortHeelCurves(1) = ShortHeelClosingLine.ToNurbsCurve()
                            ShortHeelCurve = Curve.JoinCurves(ShortHeelCurves, Constants.GetDouble(16))(0).ToNurbsCurve()
                        End If

                        Dim ShortHeelLength As Double = ShortHeelCurve.GetLength()

                        ' The short heel girth is the shortest section over both passes, the
                        ' mirror of the long heel search.
                        If ShortHeelLength < MinGirth Then
                            Me.ShortHeelGirth = ShortHeelLength
                            Me.ShortHeelGirthCurve = ShortHeelCurve
                            MinGirth = ShortHeelLength
                            BestAngle = AngleIndex
                        End If
                    Next
                Next

                GlobalCurveObj.Name = Strings.GetString(83837)

            End If

            ' Reaching here means every girth cut that was requested found a section, or girths
            ' were not requested at all.
            Return True

        End If

    End Function

#End Region


End Class
