' Builds a mockup solid for the current last and adds it to the document. It first checks
' activation, a login-dependent early exit and missing settings, then requires three readiness
' conditions on the last and bottom data. LastTypeCheck.IsSet picks between two shapes: an
' extruded plane surface below an anchor point, or a rotated and lowered cylinder at the last's
' center. Either shape is combined with the bottom brep, then with one of four part breps chosen
' from two flags on the last. The result is added with attributes from the plug-in settings, and
' the views are redrawn.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("a550e6df-2d33-4973-89a6-92dbcd0e798c")> _
    <CommandStyle(Style.ScriptRunner)> _
    Public Class CreateMockup
        Inherits Command
        ''' <summary>
        ''' Stores the constructed command in the shared field so Instance can return it; Instance
        ''' is Nothing until this constructor has run, and a later construction replaces the stored
        ''' value.
        ''' </summary>
        Public Sub New()
            _instance = Me
        End Sub

        ''' <summary>Gets the only instance of the CreateMockup command.</summary>
        Public Shared ReadOnly Property Instance As CreateMockup
            Get
                Return _instance
            End Get
        End Property

        Private Shared _instance As CreateMockup
        ''' <summary>
        ''' The name returned here is the command name Rhino registers for this command.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "CreateMockupShoemaker"
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            Dim lastData As Last
            Dim bottomData As Bottom
            Dim hasMissingValues As Boolean
            Dim notReady As Boolean
            Dim bottomSurface As PlaneSurface
            Dim extrudedBrep As Brep
            Dim combinedBrep As Brep
            Dim useFirstSide As Boolean
            Dim centerPoint As Point3d
            Dim baseCircle As Circle
            Dim shaftCylinder As Cylinder
            Dim rotation As Transform
            Dim translation As Transform
            Dim cylinderBrep As Brep
            Dim isFirstSide As Boolean

            ' Without activation the activation UI is shown and the command fails before any
            ' document change.
            If SingletonHolder471.IsActivated(SingletonHolder455.GetInstance()) = False Then
                SingletonHolder472.ShowActivation(SingletonHolder455.GetInstance())
                Return Result.Failure
            End If

            ' VB's And does not short-circuit, so the last is read even when the login does not
            ' match. When both conditions hold, the function exits with no message and without
            ' setting the flag or enabling the panel.
            If SingletonHolder573.GetLogin(SingletonHolder455.GetInstance()) = StringTable.GetString(21889) And ObjectTypeChecks.IsEmpty(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) = False Then
                Exit Function
            End If

            ' The flag and panel are updated before validation, so they change even when a later
            ' check fails.
            SingletonHolder473.SetFlag(SingletonHolder455.GetInstance(), False)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), True)
            hasMissingValues = SingletonHolder477.HasMissingValues(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
            If hasMissingValues Then
                MsgBox(StringTable.GetString(20647), MsgBoxStyle.OkOnly, StringTable.GetString(28007))
                Return Result.Failure
            End If

            'Retrieve settings from the plug-in.
            lastData = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
            bottomData = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
            Dim insertData As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
            Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
            ' All three conditions must hold; if any one is false, notReady becomes True and the
            ' command stops with a message.
            notReady = (SubDEnabledCheck.IsEnabled(lastData) And BottomEnabledCheck.IsEnabled(bottomData) And CurveKind.GetValue(bottomData) = DataTables.GetDouble(9)) = False
            If notReady Then
                MsgBox(StringTable.GetString(28019), MsgBoxStyle.OkOnly, StringTable.GetString(28007))
                Return Result.Failure
            End If

            ' When the type check on the last is not set, the extruded-plane shape is built;
            ' otherwise the cylinder shape is built.
            If LastTypeCheck.IsSet(lastData) = False Then
                Dim basePoint As Point3d
                ' The base point comes from the anchor of one of two curves, picked by the
                ' classifier, and is lowered in Z by the last's value times a table factor. X and
                ' Y are copied unchanged.
                If CurveClassifier.IsMatch(lastData) = False Then
                    basePoint = New Point3d(PointXReader2.GetX(AnchorPointReader.GetPoint(CurveOwnerLookup.GetCurve(lastData))), PointYReader2.GetY(AnchorPointReader.GetPoint(CurveOwnerLookup.GetCurve(lastData))), CoordinateZ.GetZ(AnchorPointReader.GetPoint(CurveOwnerLookup.GetCurve(lastData))) - SingletonHolder468.GetValue(lastData) * DataTables.GetDouble(10))
                Else
                    basePoint = New Point3d(PointXReader2.GetX(AnchorPointReader.GetPoint(SecondaryCurveLookup.GetCurve(lastData))), PointYReader2.GetY(AnchorPointReader.GetPoint(SecondaryCurveLookup.GetCurve(lastData))), CoordinateZ.GetZ(AnchorPointReader.GetPoint(SecondaryCurveLookup.GetCurve(lastData))) - SingletonHolder468.GetValue(lastData) * DataTables.GetDouble(10))
                End If
                ' The plane passes through the base point with the normal from NullVectorSource;
                ' the surface below is square because both of its intervals are the same.
                Dim basePlane As New Plane(basePoint, NullVectorSource.GetVector())

                'Extrude a plane surface from the base plane.
                bottomSurface = New PlaneSurface(basePlane, New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)))
                ' Face 0 of the brep made from the plane surface is the face that gets extruded.
                Dim bottomFace As BrepFace = BrepFaceItemReader.GetItem(BrepFaceListReader.GetFaces(BrepSelector2.ToBrep(bottomSurface)), 0)
                ' The path starts at the plane origin and ends at table coordinates in X and Y,
                ' raised in Z by the same table value that ends the surface interval.
                Dim extrusionLine As New Line(PointFactory2.GetOrigin(basePlane), New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), CoordinateZ.GetZ(PointFactory2.GetOrigin(basePlane)) + DataTables.GetDouble(12)))
                extrudedBrep = FaceExtruder.Extrude(bottomFace, CurveConverter2.ToCurve(extrusionLine), True)
                ' The rotation pivot is always the anchor of the CurveOwnerLookup curve, even when
                ' the base point was taken from the secondary curve.
                BrepRotator.Rotate(extrudedBrep, CurveLengthProvider.GetLength(lastData), UnitVectorProvider.GetVector(), AnchorPointReader.GetPoint(CurveOwnerLookup.GetCurve(lastData)))
                combinedBrep = BrepCombiner.Combine(doc, BottomBrepReader.GetBrep(bottomData), extrudedBrep, False, False)
                ' Part choice: classifier false with flag unset gives the first part, with flag
                ' set the second; classifier true with flag unset gives the third, with flag set
                ' the fourth.
                useFirstSide = CurveClassifier.IsMatch(lastData) = False

                Dim resultBrep As Brep
                If useFirstSide Then
                    If FlagSettingsReader.IsSet(lastData) = False Then
                        resultBrep = BrepCombiner.Combine(doc, combinedBrep, PartBrepReader.GetBrep(FirstPartReader.GetPart(lastData)), False, False)
                    Else
                        resultBrep = BrepCombiner.Combine(doc, combinedBrep, PartBrepReader.GetBrep(SecondPartReader.GetPart(lastData)), False, False)
                    End If
                Else
                    If FlagSettingsReader.IsSet(lastData) = False Then
                        resultBrep = BrepCombiner.Combine(doc, combinedBrep, PartBrepReader.GetBrep(ThirdPartReader.GetPart(lastData)), False, False)
                    Else
                        resultBrep = BrepCombiner.Combine(doc, combinedBrep, PartBrepReader.GetBrep(FourthPartReader.GetPart(lastData)), False, False)
                    End If
                End If

                Dim attributes As New ObjectAttributes()
                ' The settings' attributes replace the new instance; CType throws
                ' InvalidCastException if the returned object is not ObjectAttributes.
                attributes = CType(AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), ObjectAttributes)
                MeshBuilder.Add(DocumentAccess2.GetObjects(doc), resultBrep, attributes)
            Else
                'Build a cylinder at the center of the last.
                centerPoint = AnchorPointReader.GetPoint(CenterCurveLookup.GetCurve(lastData))
                ' The same table value sets both the circle radius and the multiplier applied to
                ' the last's height for the cylinder length.
                baseCircle = New Circle(New Plane(centerPoint, NullVectorSource.GetVector()), DataTables.GetDouble(14))
                shaftCylinder = New Cylinder(baseCircle, HeightReader.GetHeight(lastData) * DataTables.GetDouble(14))
                ' The rotation is applied before the translation, so it pivots about the original
                ' center point and not about the moved one.
                rotation = RotationFactory.Create(CurveLengthProvider.GetLength(lastData), UnitVectorProvider.GetVector(), centerPoint)
                CylinderTransformer.Apply(shaftCylinder, rotation)
                ' Only Z changes by the table value, moving the cylinder down by the last's height
                ' times a table factor.
                translation = TranslationFactory.Create(DataTables.GetDouble(13), DataTables.GetDouble(13), -HeightReader.GetHeight(lastData) * DataTables.GetDouble(15))
                CylinderTransformer.Apply(shaftCylinder, translation)
                ' Both cylinder flags are True before the cylinder is combined with the bottom
                ' brep.
                cylinderBrep = BrepCombiner.Combine(doc, BottomBrepReader.GetBrep(bottomData), CylinderBrepConverter.ToBrep(shaftCylinder, True, True), False, False)
                ' The part selection repeats the same four cases as the other branch, using the
                ' cylinder result as the base.
                isFirstSide = CurveClassifier.IsMatch(lastData) = False

                Dim finalBrep As Brep
                If isFirstSide Then
                    If FlagSettingsReader.IsSet(lastData) = False Then
                        finalBrep = BrepCombiner.Combine(doc, cylinderBrep, PartBrepReader.GetBrep(FirstPartReader.GetPart(lastData)), False, False)
                    Else
                        finalBrep = BrepCombiner.Combine(doc, cylinderBrep, PartBrepReader.GetBrep(SecondPartReader.GetPart(lastData)), False, False)
                    End If
                Else
                    If FlagSettingsReader.IsSet(lastData) = False Then
                        finalBrep = BrepCombiner.Combine(doc, cylinderBrep, PartBrepReader.GetBrep(ThirdPartReader.GetPart(lastData)), False, False)
                    Else
                        finalBrep = BrepCombiner.Combine(doc, cylinderBrep, PartBrepReader.GetBrep(FourthPartReader.GetPart(lastData)), False, False)
                    End If
                End If

                Dim finalAttributes As New ObjectAttributes()
                finalAttributes = CType(AttributeReader.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), ObjectAttributes)
                MeshBuilder.Add(DocumentAccess2.GetObjects(doc), finalBrep, finalAttributes)
            End If

            ' The views are redrawn only on the success path; every failure returns before this
            ' point.
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
            Return Result.Success
        End Function
    End Class
End Namespace
