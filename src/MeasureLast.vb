' Rhino command that takes a selected outline curve and a selected Brep, cuts the Brep with the
' world XZ plane and keeps the lowest piece between the curve's crossings as a base curve. It
' places stations along that curve at fractions read from DataTables, projects three of them onto
' the Brep along tilted directions and cuts both inputs with further planes. Every resulting point
' and curve is added to the document, and four lengths are logged. Each later step depends on the
' base curve, so the command returns Failure when none is found.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports BrariRex.BrariRex

<System.Runtime.InteropServices.Guid("d331e379-e5bd-4139-96ed-f5e8c91c9d6e")> _
Public Class MeasureLast
    Inherits Rhino.Commands.Command

    Private Shared _instance As MeasureLast
    Public Shared ReadOnly Property TheCommand As MeasureLast
        Get
            Return _instance
        End Get
    End Property

    Public Sub New()
        _instance = Me
    End Sub

    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return "SolnetiaMeasureLast"
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
        ' The license check comes before any selection, so a failed check leaves the document
        ' unchanged.
        If Not BrariRexPlugIn.Instance.CheckLicense() Then
            BrariRexPlugIn.Instance.Preview()
            Return Rhino.Commands.Result.Failure
        End If

        ' These flags live on the shared plugin instance, so the change is seen by everything else
        ' that reads the plugin state.
        BrariRexPlugIn.Instance.IsSuspended = False
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

        ' Stops before any selection is asked for while an edit is in progress.
        If BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing Then
            MsgBox("", MsgBoxStyle.OkOnly)
            Return Rhino.Commands.Result.Failure
        End If

        Dim PeepHeight As Double = DataTables.GetDouble(161)
        Dim PeepWidth As Double = DataTables.GetDouble(714)
        Dim PeepDepth As Double = DataTables.GetDouble(715)
        Dim HatHatDist As Double = DataTables.GetDouble(177)

        Dim obj_ref As DocObjects.ObjRef = Nothing

        Rhino_Methods.Operations.SelectOneCurve("Seleziona il Topoint impronta esterna scheletro", True, ObjectType.Curve, obj_ref)
        doc.Objects.UnselectAll(True)
        ' cranio is read here, before the next selection, because the second SelectOneCurve call
        ' reuses obj_ref.
        Dim cranio As Curve = obj_ref.Curve()

        Dim BrepScheletro As Brep
        Dim RefPointType As String = Nothing

        ' This selection accepts any object type; its geometry is then tested first as a Brep and
        ' then as a Mesh.
        Rhino_Methods.Operations.SelectOneCurve("Seleziona il piano scheletro", True, ObjectType.AnyObject, obj_ref)
        doc.Objects.UnselectAll(True)

        BrepScheletro = TryCast(obj_ref.Geometry(), Brep)
        If BrepScheletro IsNot Nothing Then RefPointType = "SC"
        Dim MeshScheletro As Mesh = TryCast(obj_ref.Geometry(), Mesh)
        ' Only "SC" runs the cut below. A mesh or any other geometry leaves curvaBase as Nothing,
        ' and the check after the block returns Failure.
        If MeshScheletro IsNot Nothing Then RefPointType = "MY"

        Dim VertLine As New Rhino.Geometry.Line(New Point3d(DataTables.GetDouble(51), 0, 0), New Point3d(DataTables.GetDouble(20), 0, 0))

        ' Origin with normal +Y is the world XZ plane, the frontal cut shared by the Brep and the
        ' outline curve.
        Dim PlaneFrontal As New Rhino.Geometry.Plane(New Point3d(0, 0, 0), New Vector3d(0, 1, 0))

        Dim aCrvs() As Curve = Nothing
        Dim aPts() As Point3d = Nothing
        Dim intersezioni As Intersect.CurveIntersections
        Dim curvaBase As Curve = Nothing
        Dim prima, ultima As Double

        If RefPointType = "SC" Then
            Intersect.Intersection.BrepPlane(BrepScheletro, PlaneFrontal, doc.ModelAbsoluteTolerance, aCrvs, aPts)

            ' cranio must cross this plane at least twice; the first two crossings bound the base
            ' piece and are added as points.
            intersezioni = Intersect.Intersection.CurvePlane(cranio, PlaneFrontal, doc.ModelAbsoluteTolerance)
            doc.Objects.AddPoint(intersezioni.Item(0).PointA)
            doc.Objects.AddPoint(intersezioni.Item(1).PointA)

            ' ClosestPoint writes into prima and ultima the parameters on the section curve
            ' nearest each crossing, and the split cuts the section at those two parameters.
            aCrvs(0).ClosestPoint(intersezioni.Item(0).PointA, prima)
            aCrvs(0).ClosestPoint(intersezioni.Item(1).PointA, ultima)

            Dim paramLine As Double() = {prima, ultima}
            Dim ALLines As Curve() = aCrvs(0).Split(paramLine)

            'Finding the segment that has minimum height
            Dim test As Double = DataTables.GetDouble(20)

            ' Keeps the piece whose bounding-box centre has the lowest Z, and only if that Z is
            ' below table entry 20. With centres at -5 and 12 and a limit of 0, the -5 piece wins.
            ' With no piece below the limit, curvaBase stays Nothing.
            For Each snippet In ALLines

                Dim bb As BoundingBox = snippet.GetBoundingBox(False)

                Dim centro As Point3d = bb.Center

                Dim quota As Double = centro.Z

                If quota < test Then
                    test = quota
                    curvaBase = snippet
                End If

            Next

            doc.Objects.AddCurve(curvaBase)
        End If

        If curvaBase Is Nothing Then
            Return Rhino.Commands.Result.Failure
        End If

        Dim lunghezza As Double = curvaBase.GetLength()
        ' PointAtLength measures from the curve start. For a 200-long curve with entry 111 at 20,
        ' lunghezzaUtile is 180, and a fraction of 0.25 places a station 45 along the curve.
        Dim lunghezzaUtile As Double = lunghezza - DataTables.GetDouble(111)
        Dim distPerineo As Double = lunghezzaUtile * DataTables.GetDouble(174)
        Dim pos_Perineo As Point3d = curvaBase.PointAtLength(distPerineo)
        Dim distFronte As Double = lunghezzaUtile * DataTables.GetDouble(130)
        Dim pos_Fronte As Point3d = curvaBase.PointAtLength(distFronte)
        Dim distRetto As Double = lunghezzaUtile * DataTables.GetDouble(3)
        Dim pos_Retto As Point3d = curvaBase.PointAtLength(distRetto)
        ' Centro is the midpoint of the Retto and Fronte stations, and the next two are quarter
        ' points. With distRetto 30 and distFronte 150, they are 90, 120 and 60.
        Dim distCentro As Double = (distFronte - distRetto) / 2 + distRetto
        Dim pos_Centro As Point3d = curvaBase.PointAtLength(distCentro)
        Dim distCentroFronte As Double = (distFronte - distCentro) / 2 + distCentro
        Dim pos_CentroFronte As Point3d = curvaBase.PointAtLength(distCentroFronte)
        Dim distCentroRetto As Double = (distCentro - distRetto) / 2 + distRetto
        Dim pos_CentroRetto As Point3d = curvaBase.PointAtLength(distCentroRetto)
        Dim distTop As Double = DataTables.GetDouble(716) * lunghezzaUtile
        Dim pos_Top As Point3d = curvaBase.PointAtLength(distTop)
        Dim distFondo As Double = DataTables.GetDouble(717) * lunghezzaUtile
        Dim pos_Fondo As Point3d = curvaBase.PointAtLength(distFondo)

        ' dislivello is the Z drop from the curve start to the frontal station; each projection
        ' angle below grows linearly with it.
        Dim dislivello As Double = curvaBase.PointAtStart.Z - pos_Fronte.Z

        ' Punto frontale proiettato sulla superficie
        Dim angoloBase As Double = (DataTables.GetDouble(133) * dislivello + DataTables.GetDouble(718)) * Math.PI / 180
        ' The angle is built in degrees and converted to radians. (sin, 0, cos) lies in the XZ
        ' plane, with 0 pointing up +Z and 90 toward +X. Index (0) takes the first projected hit,
        ' so the Brep must be hit at least once.
        Dim vettoreBase As Vector3d = New Vector3d(Math.Sin(angoloBase), 0, Math.Cos(angoloBase))
        Dim puntoFronte As Point3d = Intersect.Intersection.ProjectPointsToBreps(New Brep() {BrepScheletro}, New Point3d() {pos_Fronte}, vettoreBase, doc.ModelAbsoluteTolerance)(0)

        ' Punto del retto proiettato sulla superficie
        Dim pendenzaRetto As Double = Math.Atan((pos_Retto.Z - pos_CentroRetto.Z) / (pos_CentroRetto.X - pos_Retto.X))
        Dim angoloRetto As Double = (DataTables.GetDouble(702) * dislivello + DataTables.GetDouble(719)) * Math.PI / 180
        ' pendenzaRetto is the base curve's slope angle between the Retto station and its quarter
        ' point (Z drop over X advance). The direction is measured from +X and turned by
        ' angoloRetto less that slope, so it follows the local tilt.
        Dim vettoreRetto As Vector3d = New Vector3d(Math.Cos(angoloRetto - pendenzaRetto), 0, Math.Sin(angoloRetto - pendenzaRetto))
        Dim puntoRetto As Point3d = Intersect.Intersection.ProjectPointsToBreps(New Brep() {BrepScheletro}, New Point3d() {pos_Retto}, vettoreRetto, doc.ModelAbsoluteTolerance)(0)

        ' Punto centrale proiettato sulla superficie
        Dim pendenzaCentro As Double = Math.Atan((pos_Centro.Z - pos_CentroFronte.Z) / (pos_CentroFronte.X - pos_Centro.X))
        Dim angoloCentro As Double = (DataTables.GetDouble(720) * dislivello + DataTables.GetDouble(721)) * Math.PI / 180
        ' Same scheme as the Retto projection, using the slope between the Centro station and the
        ' CentroFronte quarter point.
        Dim vettoreCentro As Vector3d = New Vector3d(Math.Cos(angoloCentro - pendenzaCentro), 0, Math.Sin(angoloCentro - pendenzaCentro))
        Dim puntoCentro As Point3d = Intersect.Intersection.ProjectPointsToBreps(New Brep() {BrepScheletro}, New Point3d() {pos_Centro}, vettoreCentro, doc.ModelAbsoluteTolerance)(0)

        ' Intersezioni dei piani con la curva
        Dim piano As Plane = New Plane(pos_Fronte, New Vector3d(Math.Cos(DataTables.GetDouble(722)), DataTables.GetDouble(27) * Math.Sin(DataTables.GetDouble(722)), 0))
        ' The plane's normal is horizontal. Entry 722 goes straight into Cos and Sin as radians,
        ' and entry 27 scales the Y part. The two crossings p1 and p2 give larghezza.
        intersezioni = Intersect.Intersection.CurvePlane(cranio, piano, doc.ModelAbsoluteTolerance)
        Dim p1 As Point3d = intersezioni.Item(0).PointA
        Dim p2 As Point3d = intersezioni.Item(1).PointA

        ' Normal +X gives the vertical plane at the X of the Retto station; the Fondo and Top cuts
        ' use the same orientation.
        piano = New Plane(pos_Retto, New Vector3d(1, 0, 0))
        intersezioni = Intersect.Intersection.CurvePlane(cranio, piano, doc.ModelAbsoluteTolerance)
        Dim p3 As Point3d = intersezioni.Item(0).PointA
        Dim p4 As Point3d = intersezioni.Item(1).PointA

        ' Entry 161, also read into PeepHeight, is used directly as radians for this plane's
        ' normal.
        piano = New Plane(pos_Perineo, New Vector3d(-Math.Cos(DataTables.GetDouble(161)), Math.Sin(DataTables.GetDouble(161)), 0))
        intersezioni = Intersect.Intersection.CurvePlane(cranio, piano, doc.ModelAbsoluteTolerance)
        Dim p5 As Point3d = intersezioni.Item(0).PointA
        Dim p6 As Point3d = intersezioni.Item(1).PointA

        piano = New Plane(pos_Fondo, New Vector3d(1, 0, 0))
        intersezioni = Intersect.Intersection.CurvePlane(cranio, piano, doc.ModelAbsoluteTolerance)
        ' pFondo takes the second crossing, while pTop takes the first.
        Dim pFondo As Point3d = intersezioni.Item(1).PointA

        piano = New Plane(pos_Top, New Vector3d(1, 0, 0))
        intersezioni = Intersect.Intersection.CurvePlane(cranio, piano, doc.ModelAbsoluteTolerance)
        Dim pTop As Point3d = intersezioni.Item(0).PointA

        ' These points are added only for inspection; nothing later reads them back from the
        ' document.
        doc.Objects.AddPoint(pos_Perineo)
        doc.Objects.AddPoint(pos_Fronte)
        doc.Objects.AddPoint(pos_Retto)
        doc.Objects.AddPoint(pos_Centro)
        doc.Objects.AddPoint(pos_CentroFronte)
        doc.Objects.AddPoint(pos_CentroRetto)
        doc.Objects.AddPoint(puntoRetto)
        doc.Objects.AddPoint(puntoFronte)
        doc.Objects.AddPoint(puntoCentro)
        doc.Objects.AddPoint(p1)
        doc.Objects.AddPoint(p2)
        doc.Objects.AddPoint(p3)
        doc.Objects.AddPoint(p4)
        doc.Objects.AddPoint(p5)
        doc.Objects.AddPoint(p6)
        doc.Objects.AddPoint(pTop)
        doc.Objects.AddPoint(pFondo)

        ' Sezione frontale
        Dim puntoDirezione As Point3d = New Point3d(pos_Fronte.X + Math.Cos(HatHatDist), pos_Fronte.Y + Math.Sin(HatHatDist), 0)
        ' The plane runs through the station, one unit up, and a point one unit away at angle
        ' HatHatDist in radians, with its X axis toward puntoDirezione.
        Dim puntoAlto As Point3d = New Point3d(pos_Fronte.X, pos_Fronte.Y, pos_Fronte.Z + 1)
        piano = New Plane(pos_Fronte, puntoDirezione, puntoAlto)
        ' Tilts the frontal plane about its horizontal direction by the same angle used for
        ' vettoreBase.
        piano.Rotate((DataTables.GetDouble(133) * dislivello + DataTables.GetDouble(718)) * Math.PI / 180, New Vector3d(puntoDirezione.X - pos_Fronte.X, puntoDirezione.Y - pos_Fronte.Y, 0))
        Intersect.Intersection.BrepPlane(BrepScheletro, piano, doc.ModelAbsoluteTolerance, aCrvs, aPts)
        ' Every BrepPlane call overwrites aCrvs, so each section's first curve is captured before
        ' the next cut.
        Dim curvaFronte As Curve = aCrvs(0)
        doc.Objects.AddCurve(aCrvs(0))

        ' Sezione del retto
        piano = New Plane(pos_Retto, New Point3d(pos_Retto.X, pos_Retto.Y - 1, pos_Retto.Z), puntoRetto)
        ' The plane holds the -Y direction and passes through the projected point puntoRetto, so
        ' the section follows the projection direction.
        Intersect.Intersection.BrepPlane(BrepScheletro, piano, doc.ModelAbsoluteTolerance, aCrvs, aPts)
        Dim curvaRetto As Curve = aCrvs(0)
        doc.Objects.AddCurve(aCrvs(0))

        ' Sezione centrale
        piano = New Plane(pos_Centro, New Point3d(pos_Centro.X, pos_Centro.Y - 1, pos_Centro.Z), puntoCentro)
        Intersect.Intersection.BrepPlane(BrepScheletro, piano, doc.ModelAbsoluteTolerance, aCrvs, aPts)
        Dim curvaCentro As Curve = aCrvs(0)
        doc.Objects.AddCurve(aCrvs(0))

        ' larghezza is the XY distance between p1 and p2, ignoring Z.
        Dim larghezza As Double = ((p1.X - p2.X) ^ 2 + (p1.Y - p2.Y) ^ 2) ^ 0.5

        ' Logs the base length, the frontal and Retto section lengths and the width, each tagged
        ' with the command name.
        CommandLog.Write("" & curvaBase.GetLength(), Me.EnglishName)
        CommandLog.Write("" & curvaFronte.GetLength(), Me.EnglishName)
        CommandLog.Write("" & curvaRetto.GetLength(), Me.EnglishName)
        CommandLog.Write("" & larghezza, Me.EnglishName)

        Return Rhino.Commands.Result.Success

    End Function

End Class
