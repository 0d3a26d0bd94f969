' A Rhino command that cuts a hole, a smaller pin hole and an optional counterbore into a model
' stored on the object returned by SingletonHolder456.GetLast. RunCommand first runs guard checks
' on the value from SingletonHolder455. It then finds a pin point and a face normal in one of two
' ways: from frame curves pulled onto a frame face, or from a point the user picks on a temporary
' mesh and the closest face to it. Cylinders built along that normal are subtracted from one of
' four model slots, chosen by FlagSettingsReader and CurveClassifier, and the model's document
' object is replaced. The Last object carries the inputs (diameters, depths, pin position) and
' receives the pin point and pin hole.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex

    ''' <summary>
    ''' The Guid gives the command a fixed identity that Rhino uses to recognise it across sessions,
    ''' so it must not change once the command is in use.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("a550e6df-2d33-4973-89a6-92dbcd0e682c")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class CreatePinHole
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Set by the constructor; Instance returns Nothing until a CreatePinHole has been
        ''' constructed.
        ''' </summary>
        Private Shared m_instance As CreatePinHole

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a reference in a static property.
            m_instance = Me
        End Sub

        ' The one and only instance of this command
        Public Shared ReadOnly Property Instance() As CreatePinHole
            Get
                Return m_instance
            End Get
        End Property

        ' Returns the English command name.
        ' If you want to provide a localized command name, then override the
        ' LocalName property instead.
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The typed command name comes from a string table entry rather than a literal, so
                ' editing that entry renames the command.
                Return StringTable.GetString(31645)
            End Get
        End Property

        ''' <summary>
        ''' Every path assigns commandResult before it is returned, except a cancelled pick or
        ''' answer, which removes the temporary objects and returns Cancel at once.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            Dim commandResult As Result
            ' Built only under the counterbore depth test, the same test that later decides
            ' whether it joins the list of cutters.
            Dim counterBoring As Brep
            ' These are ByRef outputs: myParameter is filled by FindParameter, and myDist and
            ' myAngle receive the face parameters from ClosestPoint and then feed NormalAt.
            Dim myParameter, myDist, myAngle As Double
            Dim closestFace As BrepFace
            Dim faceU, faceV As Double
            ' Declared outside the Try so the Finally block can see it and dispose it.
            Dim faceEnumerator As IEnumerator(Of BrepFace)

            ' First guard: the blocked state of the SingletonHolder455 value is tested. On a
            ' match, Unblock is called on that same value and the Result cast from table int 1 is
            ' returned, without touching the document.
            If If(SingletonHolder471.IsBlocked(SingletonHolder455.GetValue()), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder472.Unblock(SingletonHolder455.GetValue())
                commandResult = CType(DataTables.GetInt(1), Result)
            ElseIf Not (If(ObjectTypeChecks.Check(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), 1, 0) = DataTables.GetInt(0) And SingletonHolder574.GetOption(SingletonHolder573.GetOptions(SingletonHolder455.GetValue()), StringTable.GetString(31531), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0)) Then

                ' These two setters run before the document-settings check below, so they take
                ' effect even when that check shows a message and returns early.
                SingletonHolder473.SetBlocked(SingletonHolder455.GetValue(), DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetFlag(SingletonHolder474.GetForm(SingletonHolder455.GetValue().m_UserControl), DataTables.GetInt(2) <> 0)

                ' When this check passes, only a message box is shown and the result cast from
                ' table int 1 is returned; no geometry is built.
                If SingletonHolder477.Check(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())) Then
                    SingletonHolder478.Show(StringTable.GetString(31536), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(31461))
                    commandResult = CType(DataTables.GetInt(1), Result)
                Else
                    ' The later code reads its inputs from myLast and writes the pin point and pin
                    ' hole back to it.
                    Dim myLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetValue())

                    Dim myDocumentSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())

                    ' holeBrep and myPinHole are assigned in both branches below, so they are set
                    ' when the cutter list is filled.
                    Dim holeBrep As Brep
                    Dim myPinHole As Brep
                    Dim breps As List(Of Brep)

                    ' Chooses how the pin point is found. One branch derives it from frame curves
                    ' and the stored pin position; the other lets the user pick it on a mesh of
                    ' the model.
                    If If(IsSurfaceRepresentable.Check(myLast), 1, 0) = DataTables.GetInt(0) Then

                        Dim myFrameBrep As Brep
                        Dim myBottomCenterCurve As NurbsCurve
                        Dim myTopCenterCurve As NurbsCurve
                        Dim theOuterCurve As NurbsCurve

                        ' CurveClassifier selects which reader set supplies the frame solid and
                        ' the bottom, top and outer curves. The two sets are used the same way
                        ' afterwards.
                        If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                            myFrameBrep = BrepFromId.GetBrep(FrameIdReader.GetFrameSolidId(myLast))
                            myBottomCenterCurve = DirectCast(CurveConverter3.ToNurbsCurve(CurveOwnerLookup.GetBottomCurve(myLast)), NurbsCurve)
                            myTopCenterCurve = DirectCast(CurveConverter3.ToNurbsCurve(TopCurveReader.GetTopCurve(myLast)), NurbsCurve)
                            theOuterCurve = DirectCast(CurveConverter3.ToNurbsCurve(OuterCurveReader.GetOuterCurve(myLast)), NurbsCurve)
                        Else
                            myFrameBrep = BrepFromId.GetBrep(NewFrameIdReader.GetNewFrameSolidId(myLast))
                            myBottomCenterCurve = DirectCast(CurveConverter3.ToNurbsCurve(NewBottomCurveReader.GetBottomCurve(myLast)), NurbsCurve)
                            myTopCenterCurve = DirectCast(CurveConverter3.ToNurbsCurve(NewTopCurveReader.GetTopCurve(myLast)), NurbsCurve)
                            theOuterCurve = DirectCast(CurveConverter3.ToNurbsCurve(NewOuterCurveReader.GetOuterCurve(myLast)), NurbsCurve)
                        End If

                        ' The bottom point is where the bottom center curve meets the outer curve.
                        ' Both tolerances use table double 21, and the event at index table int 0
                        ' is taken.
                        Dim myNewBottomCenterPoint As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetEvent(CurveIntersector.Intersect(myBottomCenterCurve, theOuterCurve, DataTables.GetDouble(21), DataTables.GetDouble(21)), DataTables.GetInt(0)))
                        ' The side point is the point on the outer curve nearest to the top
                        ' curve's anchor point. FindParameter returns its parameter, and PointAt
                        ' evaluates it.
                        CurveParameterFinder.FindParameter(theOuterCurve, AnchorPointReader.GetPoint(myTopCenterCurve), myParameter)
                        Dim myNewSideCenterPoint As Point3d = CurvePointEvaluator.PointAt(theOuterCurve, myParameter)

                        Dim NewBottomCenterCurve As NurbsCurve
                        Dim myVectorZY As Vector3d
                        Dim holeCircle As Circle
                        Dim holeCylinder As Cylinder
                        Dim pinCircle As Circle
                        Dim pinCylinder As Cylinder
                        Dim pinHoleCylinder As Cylinder

                        ' A straight line from the side point to the bottom point is turned into a
                        ' NURBS curve and pulled onto face table int 0 of the frame brep with
                        ' tolerance table double 16; the first pulled curve is kept.
                        Dim newCurveLine As New Line(myNewSideCenterPoint, myNewBottomCenterPoint)
                        NewBottomCenterCurve = CurveConverter2.ToNurbsCurve(newCurveLine)
                        NewBottomCenterCurve = CurveConverter4.ToNurbsCurve(CurvePuller.PullToFace(NewBottomCenterCurve, FaceListItemReader.GetItem(BrepFaceListReader.GetFaces(myFrameBrep), DataTables.GetInt(0)), DataTables.GetDouble(16))(DataTables.GetInt(0)))

                        ' Reversing the pulled curve when its tangent measure falls below table
                        ' double 13 fixes which end counts as the start, and the length fraction
                        ' in the next step is measured from that end.
                        If VectorAxisClassifierA.GetValue(CurveTangentProvider.GetTangent(NewBottomCenterCurve)) < DataTables.GetDouble(13) Then CurveDisposer.Reverse(NewBottomCenterCurve)

                        ' The pin point sits at length × pin position ÷ table double 0 along the
                        ' pulled curve. For a curve 40 long, the point is 40·p/d from the start,
                        ' so doubling p doubles that distance.
                        LastPinPointSetter.SetPinPoint(myLast, CurveParameterPoint.PointAtLength(NewBottomCenterCurve, CurveLengthCalculator.GetLength(NewBottomCenterCurve) * LastPinPositionReader.GetPinPosition(myLast) / DataTables.GetDouble(0)))

                        ' The pin point comes from the curve pulled onto this same face, so the
                        ' closest point gives the face parameters under it, and NormalAt there
                        ' gives the hole axis.
                        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(myFrameBrep), DataTables.GetInt(0)), LastPinPointReader.GetPinPoint(myLast), myDist, myAngle)
                        myVectorZY = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(myFrameBrep), DataTables.GetInt(0)), myDist, myAngle)

                        ' Flipping the normal whenever its measured component is below table
                        ' double 13 keeps every cutter pointing the same way, whichever way the
                        ' face happens to be oriented.
                        If VectorAxisClassifierC.GetValue(myVectorZY) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(myVectorZY)

                        ' Each circle is centred on the pin point in a plane whose normal is the
                        ' axis. Its radius is the stored diameter divided by table double 1.
                        holeCircle = New Circle(New Plane(LastPinPointReader.GetPinPoint(myLast), myVectorZY), LastPinPointReader.GetPinPoint(myLast), LastHoleDiameterReader.GetHoleDiameter(myLast) / DataTables.GetDouble(1))
                        ' The cylinder height is the hole depth times table double 1. The
                        ' following transform, built from minus one hole depth and the normal,
                        ' moves the base behind the face point instead of leaving it at the point.
                        holeCylinder = New Cylinder(holeCircle, LastHoleDepthReader.GetHoleDepth(myLast) * DataTables.GetDouble(1))
                        holeBrep = CylinderToBrep.ToBrep(holeCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0)
                        SurfaceSetter.Transform(holeBrep, VectorScaler3.Translation(-LastHoleDepthReader.GetHoleDepth(myLast), myVectorZY))

                        ' This repeats the closest-point and normal steps with the same face and
                        ' pin point, then applies the same orientation test before the pin cutter
                        ' is built.
                        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(myFrameBrep), DataTables.GetInt(0)), LastPinPointReader.GetPinPoint(myLast), myDist, myAngle)
                        myVectorZY = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(myFrameBrep), DataTables.GetInt(0)), myDist, myAngle)

                        If VectorAxisClassifierC.GetValue(myVectorZY) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(myVectorZY)

                        pinCircle = New Circle(New Plane(LastPinPointReader.GetPinPoint(myLast), myVectorZY), LastPinPointReader.GetPinPoint(myLast), LastPinDiameterReader.GetPinDiameter(myLast) / DataTables.GetDouble(1))
                        pinCylinder = New Cylinder(pinCircle, LastPinDepthReader.GetPinDepth(myLast) * DataTables.GetDouble(1))
                        myPinHole = CylinderToBrep.ToBrep(pinCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0)
                        SurfaceSetter.Transform(myPinHole, VectorScaler3.Translation(-LastPinDepthReader.GetPinDepth(myLast), myVectorZY))

                        ' This second pin cylinder uses the bare pin depth, with no table factor.
                        ' It is stored on myLast as the pin hole, separate from myPinHole, which
                        ' is used as a cutter, and it gets the same minus-depth shift.
                        pinHoleCylinder = New Cylinder(pinCircle, LastPinDepthReader.GetPinDepth(myLast))
                        LastPinHoleSetter.SetPinHole(myLast, CylinderToBrep.ToBrep(pinHoleCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0))
                        SurfaceSetter.Transform(LastPinHoleReader.GetPinHole(myLast), VectorScaler3.Translation(-LastPinDepthReader.GetPinDepth(myLast), myVectorZY))

                        ' The counterbore is built only under this depth test. Its height spans
                        ' counterbore depth plus hole depth, and its shift uses minus that sum:
                        ' with depths 1.5 and 3, the transform is built from −4.5 and the normal.
                        If If(LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(myFrameBrep), DataTables.GetInt(0)), LastPinPointReader.GetPinPoint(myLast), myDist, myAngle)
                            myVectorZY = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(myFrameBrep), DataTables.GetInt(0)), myDist, myAngle)

                            If VectorAxisClassifierC.GetValue(myVectorZY) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(myVectorZY)

                            Dim counterCircle As New Circle(New Plane(LastPinPointReader.GetPinPoint(myLast), myVectorZY), LastPinPointReader.GetPinPoint(myLast), LastCounterBoreDiameterReader.GetCounterBoreDiameter(myLast) / DataTables.GetDouble(1))
                            Dim counterCylinder As New Cylinder(counterCircle, (LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) + LastHoleDepthReader.GetHoleDepth(myLast)) * DataTables.GetDouble(1))
                            counterBoring = CylinderToBrep.ToBrep(counterCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0)
                            SurfaceSetter.Transform(counterBoring, VectorScaler3.Translation(-(LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) + LastHoleDepthReader.GetHoleDepth(myLast)), myVectorZY))
                        End If

                    Else
                        ' The new attributes object is replaced at once by the document settings'
                        ' default attributes, which are used for the temporary mesh.
                        Dim attributes As New ObjectAttributes()
                        attributes = DirectCast(DefaultAttributesReader.GetDefaultAttributes(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())), ObjectAttributes)

                        Dim meshes As Mesh()
                        ' Picks one of four model slots from FlagSettingsReader and
                        ' CurveClassifier. The face search and the subtraction below repeat the
                        ' same selection, so all three must be changed together to stay on the
                        ' same model.
                        If If(FlagSettingsReader.GetFlag(myLast), 1, 0) = DataTables.GetInt(0) Then
                            If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                                meshes = MeshFactory.CreateFromBrep(ModelBrepReaderA.GetModel(myLast))
                            Else
                                meshes = MeshFactory.CreateFromBrep(ModelBrepReaderB.GetModel(myLast))
                            End If
                        Else
                            If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                                meshes = MeshFactory.CreateFromBrep(ModelBrepReaderC.GetModel(myLast))
                            Else
                                meshes = MeshFactory.CreateFromBrep(ModelBrepReaderD.GetModel(myLast))
                            End If
                        End If

                        ' All meshes of the chosen model are appended into one mesh and added to
                        ' the document, so the pick below has an object to snap to. Each exit path
                        ' deletes it again.
                        Dim joinedMesh As New Mesh()
                        MeshAppender.Append(joinedMesh, meshes)
                        Dim meshId As Guid = MeshAdder.AddMesh(DocumentAccess2.GetObjects(doc), joinedMesh, attributes)

                        Dim pointAttributes As ObjectAttributes
                        Dim pointId As Guid
                        Dim myAnswer As Boolean
                        Dim closestDistance As Double
                        Dim faces As Rhino.Geometry.Collections.BrepFaceList
                        Dim faceNormal As Vector3d
                        Dim holeCircle As Circle
                        Dim holeCylinder As Cylinder
                        Dim pinCircle As Circle
                        Dim pinCylinder As Cylinder
                        Dim pinHoleCylinder As Cylinder

                        ' The pick starts from the current pin point. A cancel deletes the
                        ' temporary mesh and returns Cancel at once; otherwise the picked point
                        ' becomes the new pin point.
                        Do
                            Dim pickedPoint As Point3d = LastPinPointReader.GetPinPoint(myLast)
                            If ObjectPicker2.PickPoint(doc, meshId, StringTable.GetString(30109), DataTables.GetInt(0) <> 0, pickedPoint) = Result.Cancel Then
                                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, DataTables.GetInt(2) <> 0)
                                Return Result.Cancel
                            End If
                            LastPinPointSetter.SetPinPoint(myLast, pickedPoint)

                            ' A marker point is added at the new pin point, with its colour source
                            ' from table int 2 and its colour from PointColorProvider. The views
                            ' are redrawn so the user can judge the point before answering.
                            pointAttributes = New ObjectAttributes()
                            ColorSourceSetter.SetColorSource(pointAttributes, CType(DataTables.GetInt(2), ObjectColorSource))
                            ObjectColorSetter.SetColor(pointAttributes, PointColorProvider.GetColor())
                            pointId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), LastPinPointReader.GetPinPoint(myLast), pointAttributes)
                            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

                            ' The default answer comes from table int 2. A cancel removes both the
                            ' marker and the mesh before returning Cancel.
                            myAnswer = DataTables.GetInt(2) <> 0
                            If PromptReader.GetBool(StringTable.GetString(30172), DataTables.GetInt(0) <> 0, StringTable.GetString(29938), StringTable.GetString(29821), myAnswer) = Result.Cancel Then
                                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), pointId, DataTables.GetInt(2) <> 0)
                                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, DataTables.GetInt(2) <> 0)
                                Return Result.Cancel
                            End If
                            ' Leaving the loop keeps the marker, which is deleted just after the
                            ' loop. Otherwise the marker is deleted here and another pick is
                            ' requested.
                            If Not (If(myAnswer, 1, 0) = DataTables.GetInt(0)) Then
                                Exit Do
                            End If
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), pointId, DataTables.GetInt(2) <> 0)
                        Loop

                        ' Both temporary objects are gone before any geometry is built; only the
                        ' pin point stored on myLast carries the pick forward.
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), pointId, DataTables.GetInt(2) <> 0)
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), meshId, DataTables.GetInt(2) <> 0)

                        ' closestDistance is a Double, so each new closest distance is stored
                        ' exactly and later faces are compared with that exact value. If no face
                        ' comes under the starting value, closestFace stays
                        ' Nothing.
                        closestDistance = DataTables.GetInt(37)

                        ' The same four-way slot selection as for the meshes, so the face search
                        ' uses the model the user picked on.
                        If If(FlagSettingsReader.GetFlag(myLast), 1, 0) = DataTables.GetInt(0) Then
                            If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                                faces = BrepFaceListReader.GetFaces(ModelBrepReaderA.GetModel(myLast))
                            Else
                                faces = BrepFaceListReader.GetFaces(ModelBrepReaderB.GetModel(myLast))
                            End If
                        Else
                            If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                                faces = BrepFaceListReader.GetFaces(ModelBrepReaderC.GetModel(myLast))
                            Else
                                faces = BrepFaceListReader.GetFaces(ModelBrepReaderD.GetModel(myLast))
                            End If
                        End If

                        Try
                            ' Every face is scanned: the closest point on the face to the pin
                            ' point is evaluated and its distance measured. Because the test is
                            ' strict, a tie keeps the earlier face; distances 3, 1, 1 keep the
                            ' second face.
                            faceEnumerator = FaceEnumeratorFactory.GetEnumerator(faces)
                            While EnumeratorMoveNext.MoveNext(faceEnumerator)
                                Dim face As BrepFace = EnumeratorCurrent.GetCurrent(faceEnumerator)
                                SurfaceClosestPointSetter.ClosestPoint(face, LastPinPointReader.GetPinPoint(myLast), faceU, faceV)
                                Dim facePoint As Point3d = SurfacePointEvaluator.PointAt(face, faceU, faceV)
                                Dim distance As Double = PointDistance.GetDistance(LastPinPointReader.GetPinPoint(myLast), facePoint)
                                If distance < closestDistance Then
                                    closestDistance = distance
                                    ' The kept face is taken from a duplicate of the face, at
                                    ' index table int 0, so closestFace belongs to a standalone
                                    ' brep rather than to the model.
                                    closestFace = FaceListItemReader.GetItem(BrepFaceListReader.GetFaces(FaceDuplicator.Duplicate(face, DataTables.GetInt(0) <> 0)), DataTables.GetInt(0))
                                End If
                            End While
                        Finally
                            ' Disposal is in the Finally block, so the enumerator is released even
                            ' if a face evaluation throws.
                            If faceEnumerator IsNot Nothing Then ComponentDisposer.Dispose(faceEnumerator)
                        End Try

                        ' The normal under the pin point on the nearest face becomes the axis for
                        ' every cutter in this branch, after the same orientation test used in the
                        ' other branch.
                        SurfaceClosestPointSetter.ClosestPoint(closestFace, LastPinPointReader.GetPinPoint(myLast), faceU, faceV)
                        faceNormal = VectorOps.NormalAt(closestFace, faceU, faceV)

                        If VectorAxisClassifierC.GetValue(faceNormal) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(faceNormal)

                        ' The hole, pin and counterbore cutters are built here just as in the
                        ' curve-based branch, using faceNormal in place of myVectorZY.
                        holeCircle = New Circle(New Plane(LastPinPointReader.GetPinPoint(myLast), faceNormal), LastPinPointReader.GetPinPoint(myLast), LastHoleDiameterReader.GetHoleDiameter(myLast) / DataTables.GetDouble(1))
                        holeCylinder = New Cylinder(holeCircle, LastHoleDepthReader.GetHoleDepth(myLast) * DataTables.GetDouble(1))
                        holeBrep = CylinderToBrep.ToBrep(holeCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0)
                        SurfaceSetter.Transform(holeBrep, VectorScaler3.Translation(-LastHoleDepthReader.GetHoleDepth(myLast), faceNormal))

                        If VectorAxisClassifierC.GetValue(faceNormal) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(faceNormal)

                        pinCircle = New Circle(New Plane(LastPinPointReader.GetPinPoint(myLast), faceNormal), LastPinPointReader.GetPinPoint(myLast), LastPinDiameterReader.GetPinDiameter(myLast) / DataTables.GetDouble(1))
                        pinCylinder = New Cylinder(pinCircle, LastPinDepthReader.GetPinDepth(myLast) * DataTables.GetDouble(1))
                        myPinHole = CylinderToBrep.ToBrep(pinCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0)
                        SurfaceSetter.Transform(myPinHole, VectorScaler3.Translation(-LastPinDepthReader.GetPinDepth(myLast), faceNormal))

                        ' As in the other branch, the pin hole stored on myLast uses the bare pin
                        ' depth and the same minus-depth shift as the pin cutter.
                        pinHoleCylinder = New Cylinder(pinCircle, LastPinDepthReader.GetPinDepth(myLast))
                        LastPinHoleSetter.SetPinHole(myLast, CylinderToBrep.ToBrep(pinHoleCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0))
                        SurfaceSetter.Transform(LastPinHoleReader.GetPinHole(myLast), VectorScaler3.Translation(-LastPinDepthReader.GetPinDepth(myLast), faceNormal))

                        If If(LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                            If VectorAxisClassifierC.GetValue(faceNormal) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(faceNormal)

                            Dim counterCircle As New Circle(New Plane(LastPinPointReader.GetPinPoint(myLast), faceNormal), LastPinPointReader.GetPinPoint(myLast), LastCounterBoreDiameterReader.GetCounterBoreDiameter(myLast) / DataTables.GetDouble(1))
                            Dim counterCylinder As New Cylinder(counterCircle, (LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) + LastHoleDepthReader.GetHoleDepth(myLast)) * DataTables.GetDouble(1))
                            counterBoring = CylinderToBrep.ToBrep(counterCylinder, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0)
                            SurfaceSetter.Transform(counterBoring, VectorScaler3.Translation(-(LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) + LastHoleDepthReader.GetHoleDepth(myLast)), faceNormal))
                        End If
                    End If

                    ' The cutter list holds the hole and pin cutters, plus the counterbore under
                    ' the same depth test that built it, so counterBoring is added only when it
                    ' was built.
                    breps = BrepListFactory.Create()
                    BrepListAdder.Add(breps, holeBrep)
                    BrepListAdder.Add(breps, myPinHole)
                    If If(LastCounterBoreDepthReader.GetCounterBoreDepth(myLast) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then BrepListAdder.Add(breps, counterBoring)

                    ' The subtraction result is written back to the slot it came from. The old
                    ' document object is then deleted, and a new one is added from the updated
                    ' model with default attributes; its id is stored back.
                    If If(FlagSettingsReader.GetFlag(myLast), 1, 0) = DataTables.GetInt(0) Then
                        If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                            ModelSetterA.SetModel(myLast, HoleSubtractor.Subtract(doc, ModelBrepReaderA.GetModel(myLast), breps, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0))
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ModelObjectReaderA.GetObjectId(myLast), DataTables.GetInt(2) <> 0)
                            ModelObjectSetterA.SetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue()), MeshBuilder.Add(DocumentAccess2.GetObjects(doc), ModelBrepReaderA.GetModel(myLast), DirectCast(DefaultAttributesReader.GetDefaultAttributes(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())), ObjectAttributes)))
                        Else
                            ModelSetterB.SetModel(myLast, HoleSubtractor.Subtract(doc, ModelBrepReaderB.GetModel(myLast), breps, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0))
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ModelObjectReaderB.GetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), DataTables.GetInt(2) <> 0)
                            ModelObjectSetterB.SetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue()), MeshBuilder.Add(DocumentAccess2.GetObjects(doc), ModelBrepReaderB.GetModel(myLast), DirectCast(DefaultAttributesReader.GetDefaultAttributes(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())), ObjectAttributes)))
                        End If
                    Else
                        If If(CurveClassifier.Classify(myLast), 1, 0) = DataTables.GetInt(0) Then
                            ModelSetterC.SetModel(SingletonHolder456.GetLast(SingletonHolder455.GetValue()), HoleSubtractor.Subtract(doc, ModelBrepReaderC.GetModel(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), breps, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0))
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ModelObjectReaderC.GetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), DataTables.GetInt(2) <> 0)
                            ModelObjectSetterC.SetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue()), MeshBuilder.Add(DocumentAccess2.GetObjects(doc), ModelBrepReaderC.GetModel(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), DirectCast(DefaultAttributesReader.GetDefaultAttributes(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())), ObjectAttributes)))
                        Else
                            ModelSetterD.SetModel(SingletonHolder456.GetLast(SingletonHolder455.GetValue()), HoleSubtractor.Subtract(doc, ModelBrepReaderD.GetModel(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), breps, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0))
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), ModelObjectReaderD.GetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), DataTables.GetInt(2) <> 0)
                            ModelObjectSetterD.SetObjectId(SingletonHolder456.GetLast(SingletonHolder455.GetValue()), MeshBuilder.Add(DocumentAccess2.GetObjects(doc), ModelBrepReaderD.GetModel(SingletonHolder456.GetLast(SingletonHolder455.GetValue())), DirectCast(DefaultAttributesReader.GetDefaultAttributes(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())), ObjectAttributes)))
                        End If
                    End If

                    ' Views are redrawn so the cut model shows, and the result cast from table int
                    ' 0 is returned.
                    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                    commandResult = CType(DataTables.GetInt(0), Result)
                End If
            End If

            Return commandResult
        End Function

    End Class
End Namespace
