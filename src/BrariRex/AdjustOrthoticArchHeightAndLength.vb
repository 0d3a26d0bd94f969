' Reshapes the plug-in's current Insert in one of two ways, chosen by a Boolean prompt. Before
' that prompt the command must pass the license, document-settings and Insert-validity gates.
' Unlike the material-thickness command, it does not reset or refresh the plug-in first, so the
' stored Insert and Last are used as they stand. The scaling path turns user integers into factors
' and rewrites the Insert height and the lengths, offsets and angles of eight segments,
' recomputing each angle from its new length and a ratio measured before the change. The other
' path moves each SubD vertex along the Last's surface normal by an amount read off an
' interpolated profile curve, then replaces the Insert's document object.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.Geometry.Intersect

Namespace BrariRex
''' <summary>
''' The fixed GUID gives the command a stable id, and ScriptRunner is the RhinoCommon style for
''' commands that run scripts through RhinoApp.RunScript.
''' </summary>
<System.Runtime.InteropServices.Guid("109c10bd-5093-48fc-89f5-a68c90fc1268"),
 CommandStyle(Style.ScriptRunner)>
Public Class AdjustOrthoticArchHeightAndLength
    Inherits Command

    Private Shared _instance As AdjustOrthoticArchHeightAndLength

    Public Sub New()
        _instance = Me
    End Sub

    Public Shared ReadOnly Property Instance As AdjustOrthoticArchHeightAndLength
        Get
            Return _instance
        End Get
    End Property

    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return StringTable.GetString(28449)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        ' These five locals live for the whole method and are handed to the curve-parameter and
        ' surface closest-point lookups inside the vertex loop. Nothing resets them between
        ' vertices.
        Dim paramStart As Double
        Dim paramVertex As Double
        Dim paramEnd As Double
        Dim surfaceU As Double
        Dim surfaceV As Double

        ' Same license gate as the other commands: on a match with the table integer, the license
        ' message is shown and a table-derived Result is returned.
        If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder472.ShowLicenseMessage(SingletonHolder455.GetPlugIn())
            Return CType(DataTables.GetInt(1), Result)
        End If

        SingletonHolder473.SetPanelState(SingletonHolder455.GetPlugIn(), DataTables.GetInt(0) <> 0)
        SingletonHolder475.SetChecked(SingletonHolder474.GetButton(SingletonHolder455.GetPlugIn().m_UserControl), DataTables.GetInt(2) <> 0)

        If SingletonHolder477.IsEmpty(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(28368), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(28178))
            Return CType(DataTables.GetInt(1), Result)
        End If

        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        Dim settings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

        ' An Insert that fails InsertValidator ends the command after a message with
        ' Result.Success, unlike the license and settings exits, which return a table-derived
        ' Result.
        If If(InsertValidator.IsValid(currentInsert), 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(28275), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(28178))
            Return Result.Success
        End If

        ' adjustDimensions starts from a table entry and is passed to PromptReader.GetBool with
        ' two option labels. The value it holds afterwards picks the scaling branch when True and
        ' the SubD vertex branch otherwise.
        Dim adjustDimensions As Boolean = DataTables.GetInt(2) <> 0
        PromptReader.GetBool(StringTable.GetString(28145), DataTables.GetInt(0) <> 0, StringTable.GetString(27952), StringTable.GetString(27959), adjustDimensions)

        If adjustDimensions Then
            Dim heightInput As Integer = DataTables.GetInt(0)
            IntegerPrompt.GetInteger(StringTable.GetString(27849), DataTables.GetInt(0) <> 0, heightInput, DataTables.GetInt(33), DataTables.GetInt(3))
            ' Every user number in this command becomes a factor by division by this same table
            ' divisor. That covers the height, arch, per-segment length and offset values, and the
            ' peak height.
            Dim heightFactor As Double = heightInput / DataTables.GetDouble(0)

            Dim archInput As Integer = DataTables.GetInt(0)
            IntegerPrompt.GetInteger(StringTable.GetString(27709), DataTables.GetInt(0) <> 0, archInput, DataTables.GetInt(33), DataTables.GetInt(3))
            Dim archFactor As Double = archInput / DataTables.GetDouble(0)

            ' There is one OptionDouble per segment, eight in all, each with a table starting
            ' value. Segment n later reads lengthOption n.
            Dim lengthOptions As New GetOption()
            SingletonHolder480.SetPrompt(lengthOptions, StringTable.GetString(27718))
            Dim lengthOption1 As New OptionDouble(DataTables.GetDouble(23))
            Dim lengthOption2 As New OptionDouble(DataTables.GetDouble(61))
            Dim lengthOption3 As New OptionDouble(DataTables.GetDouble(62))
            Dim lengthOption4 As New OptionDouble(DataTables.GetDouble(63))
            Dim lengthOption5 As New OptionDouble(DataTables.GetDouble(0))
            Dim lengthOption6 As New OptionDouble(DataTables.GetDouble(63))
            Dim lengthOption7 As New OptionDouble(DataTables.GetDouble(38))
            Dim lengthOption8 As New OptionDouble(DataTables.GetDouble(23))
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27575), lengthOption1)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27613), lengthOption2)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27343), lengthOption3)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27341), lengthOption4)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27185), lengthOption5)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27188), lengthOption6)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(27154), lengthOption7)
            SingletonHolder482.AddOption(lengthOptions, StringTable.GetString(25043), lengthOption8)

            ' The empty loop re-issues the prompt while GetOption returns the result equal to
            ' table entry 1, so several options can be changed in turn. Any other result ends the
            ' loop, and the options' current values are used.
            Do While CInt(SingletonHolder483.GetOption(lengthOptions)) = DataTables.GetInt(1)
            Loop

            Dim lengthFactor1 As Double = SingletonHolder485.CurrentValue(lengthOption1) / DataTables.GetDouble(0)
            Dim lengthFactor2 As Double = SingletonHolder485.CurrentValue(lengthOption2) / DataTables.GetDouble(0)
            Dim lengthFactor3 As Double = SingletonHolder485.CurrentValue(lengthOption3) / DataTables.GetDouble(0)
            Dim lengthFactor4 As Double = SingletonHolder485.CurrentValue(lengthOption4) / DataTables.GetDouble(0)
            Dim lengthFactor5 As Double = SingletonHolder485.CurrentValue(lengthOption5) / DataTables.GetDouble(0)
            Dim lengthFactor6 As Double = SingletonHolder485.CurrentValue(lengthOption6) / DataTables.GetDouble(0)
            Dim lengthFactor7 As Double = SingletonHolder485.CurrentValue(lengthOption7) / DataTables.GetDouble(0)
            Dim lengthFactor8 As Double = SingletonHolder485.CurrentValue(lengthOption8) / DataTables.GetDouble(0)

            ' Offsets have options only for segments 2 to 8, reusing the same labels, so segment
            ' 1's offset is left untouched below.
            Dim offsetOptions As New GetInteger()
            SingletonHolder480.SetPrompt(offsetOptions, StringTable.GetString(25046))
            Dim offsetOption2 As New OptionDouble(DataTables.GetDouble(13))
            Dim offsetOption3 As New OptionDouble(DataTables.GetDouble(13))
            Dim offsetOption4 As New OptionDouble(DataTables.GetDouble(64))
            Dim offsetOption5 As New OptionDouble(DataTables.GetDouble(0))
            Dim offsetOption6 As New OptionDouble(DataTables.GetDouble(64))
            Dim offsetOption7 As New OptionDouble(DataTables.GetDouble(13))
            Dim offsetOption8 As New OptionDouble(DataTables.GetDouble(13))
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(27613), offsetOption2)
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(27343), offsetOption3)
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(27341), offsetOption4)
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(27185), offsetOption5)
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(27188), offsetOption6)
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(27154), offsetOption7)
            SingletonHolder482.AddOption(offsetOptions, StringTable.GetString(25043), offsetOption8)

            Do While CInt(IntegerGetter.GetInteger(offsetOptions)) = DataTables.GetInt(1)
            Loop

            Dim offsetFactor2 As Double = SingletonHolder485.CurrentValue(offsetOption2) / DataTables.GetDouble(0)
            Dim offsetFactor3 As Double = SingletonHolder485.CurrentValue(offsetOption3) / DataTables.GetDouble(0)
            Dim offsetFactor4 As Double = SingletonHolder485.CurrentValue(offsetOption4) / DataTables.GetDouble(0)
            Dim offsetFactor5 As Double = SingletonHolder485.CurrentValue(offsetOption5) / DataTables.GetDouble(0)
            Dim offsetFactor6 As Double = SingletonHolder485.CurrentValue(offsetOption6) / DataTables.GetDouble(0)
            Dim offsetFactor7 As Double = SingletonHolder485.CurrentValue(offsetOption7) / DataTables.GetDouble(0)
            Dim offsetFactor8 As Double = SingletonHolder485.CurrentValue(offsetOption8) / DataTables.GetDouble(0)

            ' The height becomes h + h × heightFactor, that is h × (1 + heightFactor). For
            ' example, 20 with a factor of 0.1 becomes 22, and a negative factor shrinks it.
            InsertHeightWriter.Write(currentInsert, SingletonHolder470.Read(currentInsert) + SingletonHolder470.Read(currentInsert) * heightFactor)

            ' ratio1 must be taken before the length write: it divides the old length by
            ' GeometryMeasurer.Measure of the old angle. The new angle is ArcTangentCalculator of
            ' newLength / ratio1, which equals that of Measure(oldAngle) × newLength / oldLength,
            ' so a length scaled by 1.1 scales that argument by 1.1. Taking the ratio after the
            ' write would leave the argument at Measure(oldAngle).
            Dim ratio1 As Double = Segment1LengthReader.Read(currentInsert) / GeometryMeasurer.Measure(Segment1AngleReader.Read(currentInsert))
            ' Lengths scale by the product archFactor × lengthFactor, so either factor being zero
            ' leaves the length as it was. For example, 0.2 × 0.5 = 0.1 turns a length of 40 into
            ' 44.
            Segment1LengthWriter.Write(currentInsert, Segment1LengthReader.Read(currentInsert) + Segment1LengthReader.Read(currentInsert) * archFactor * lengthFactor1)
            Segment1AngleWriter.Write(currentInsert, ArcTangentCalculator.Calculate(Segment1LengthReader.Read(currentInsert) / ratio1))

            ' Segments 2 to 8 each carry two length/angle pairs, A and B. Both ratios are taken
            ' before either length is rewritten, for the same reason as ratio1.
            Dim ratio2A As Double = SingletonHolder537.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder541.Read(currentInsert))
            Dim ratio2B As Double = SingletonHolder536.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder539.Read(currentInsert))
            Segment2LengthAWriter.Write(currentInsert, SingletonHolder537.Read(currentInsert) + SingletonHolder537.Read(currentInsert) * archFactor * lengthFactor2)
            Segment2LengthBWriter.Write(currentInsert, SingletonHolder536.Read(currentInsert) + SingletonHolder536.Read(currentInsert) * archFactor * lengthFactor2)
            ' The offset scales by archFactor × offsetFactor2 and has no angle of its own, so
            ' nothing is recomputed from it.
            SingletonHolder538.Write(currentInsert, Segment2OffsetReader.Read(currentInsert) + Segment2OffsetReader.Read(currentInsert) * archFactor * offsetFactor2)
            SingletonHolder542.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder537.Read(currentInsert) / ratio2A))
            SingletonHolder540.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder536.Read(currentInsert) / ratio2B))

            ' Segments 3, 4 and 6 repeat the segment 2 pattern with their own length and offset
            ' factors.
            Dim ratio3A As Double = SingletonHolder544.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder548.Read(currentInsert))
            Dim ratio3B As Double = SingletonHolder543.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder546.Read(currentInsert))
            Segment3LengthAWriter.Write(currentInsert, SingletonHolder544.Read(currentInsert) + SingletonHolder544.Read(currentInsert) * archFactor * lengthFactor3)
            Segment3LengthBWriter.Write(currentInsert, SingletonHolder543.Read(currentInsert) + SingletonHolder543.Read(currentInsert) * archFactor * lengthFactor3)
            SingletonHolder545.Write(currentInsert, Segment3OffsetReader.Read(currentInsert) + Segment3OffsetReader.Read(currentInsert) * archFactor * offsetFactor3)
            SingletonHolder549.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder544.Read(currentInsert) / ratio3A))
            SingletonHolder547.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder543.Read(currentInsert) / ratio3B))

            Dim ratio4A As Double = SingletonHolder551.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder555.Read(currentInsert))
            Dim ratio4B As Double = SingletonHolder550.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder553.Read(currentInsert))
            Segment4LengthAWriter.Write(currentInsert, SingletonHolder551.Read(currentInsert) + SingletonHolder551.Read(currentInsert) * archFactor * lengthFactor4)
            Segment4LengthBWriter.Write(currentInsert, SingletonHolder550.Read(currentInsert) + SingletonHolder550.Read(currentInsert) * archFactor * lengthFactor4)
            SingletonHolder552.Write(currentInsert, Segment4OffsetReader.Read(currentInsert) + Segment4OffsetReader.Read(currentInsert) * archFactor * offsetFactor4)
            SingletonHolder556.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder551.Read(currentInsert) / ratio4A))
            SingletonHolder554.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder550.Read(currentInsert) / ratio4B))

            Dim ratio5A As Double = SingletonHolder558.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder562.Read(currentInsert))
            Dim ratio5B As Double = SingletonHolder557.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder560.Read(currentInsert))
            ' Segment 5 lengths scale by archFactor × lengthFactor5. Its
            ' offset uses offsetFactor5.
            Segment5LengthAWriter.Write(currentInsert, SingletonHolder558.Read(currentInsert) + SingletonHolder558.Read(currentInsert) * archFactor * lengthFactor5)
            SingletonHolder559.Write(currentInsert, Segment5OffsetReader.Read(currentInsert) + Segment5OffsetReader.Read(currentInsert) * archFactor * offsetFactor5)
            Segment5LengthBWriter.Write(currentInsert, SingletonHolder557.Read(currentInsert) + SingletonHolder557.Read(currentInsert) * archFactor * lengthFactor5)
            SingletonHolder563.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder558.Read(currentInsert) / ratio5A))
            SingletonHolder561.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder557.Read(currentInsert) / ratio5B))

            Dim ratio6A As Double = SingletonHolder565.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder569.Read(currentInsert))
            Dim ratio6B As Double = SingletonHolder564.Read(currentInsert) / GeometryMeasurer.Measure(SingletonHolder567.Read(currentInsert))
            Segment6LengthAWriter.Write(currentInsert, SingletonHolder565.Read(currentInsert) + SingletonHolder565.Read(currentInsert) * archFactor * lengthFactor6)
            Segment6LengthBWriter.Write(currentInsert, SingletonHolder564.Read(currentInsert) + SingletonHolder564.Read(currentInsert) * archFactor * lengthFactor6)
            SingletonHolder566.Write(currentInsert, Segment6OffsetReader.Read(currentInsert) + Segment6OffsetReader.Read(currentInsert) * archFactor * offsetFactor6)
            SingletonHolder570.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder565.Read(currentInsert) / ratio6A))
            SingletonHolder568.Write(currentInsert, ArcTangentCalculator.Calculate(SingletonHolder564.Read(currentInsert) / ratio6B))

            ' Segments 7 and 8 follow the same steps through named readers and writers, with each
            ' pair's ratio again taken before its writes.
            Dim ratio7A As Double = Segment7LengthAReader.Read(currentInsert) / GeometryMeasurer.Measure(Segment7AngleAReader.Read(currentInsert))
            Dim ratio7B As Double = Segment7LengthBReader.Read(currentInsert) / GeometryMeasurer.Measure(Segment7AngleBReader.Read(currentInsert))
            Segment7LengthAWriter.Write(currentInsert, Segment7LengthAReader.Read(currentInsert) + Segment7LengthAReader.Read(currentInsert) * archFactor * lengthFactor7)
            Segment7LengthBWriter.Write(currentInsert, Segment7LengthBReader.Read(currentInsert) + Segment7LengthBReader.Read(currentInsert) * archFactor * lengthFactor7)
            Segment7OffsetWriter.Write(currentInsert, Segment7OffsetReader.Read(currentInsert) + Segment7OffsetReader.Read(currentInsert) * archFactor * offsetFactor7)
            Segment7AngleAWriter.Write(currentInsert, ArcTangentCalculator.Calculate(Segment7LengthAReader.Read(currentInsert) / ratio7A))
            Segment7AngleBWriter.Write(currentInsert, ArcTangentCalculator.Calculate(Segment7LengthBReader.Read(currentInsert) / ratio7B))

            Dim ratio8A As Double = Segment8LengthAReader.Read(currentInsert) / GeometryMeasurer.Measure(Segment8AngleAReader.Read(currentInsert))
            Dim ratio8B As Double = Segment8LengthBReader.Read(currentInsert) / GeometryMeasurer.Measure(Segment8AngleBReader.Read(currentInsert))
            Segment8LengthAWriter.Write(currentInsert, Segment8LengthAReader.Read(currentInsert) + Segment8LengthAReader.Read(currentInsert) * archFactor * lengthFactor8)
            Segment8LengthBWriter.Write(currentInsert, Segment8LengthBReader.Read(currentInsert) + Segment8LengthBReader.Read(currentInsert) * archFactor * lengthFactor8)
            Segment8OffsetWriter.Write(currentInsert, Segment8OffsetReader.Read(currentInsert) + Segment8OffsetReader.Read(currentInsert) * archFactor * offsetFactor8)
            Segment8AngleAWriter.Write(currentInsert, ArcTangentCalculator.Calculate(Segment8LengthAReader.Read(currentInsert) / ratio8A))
            Segment8AngleBWriter.Write(currentInsert, ArcTangentCalculator.Calculate(Segment8LengthBReader.Read(currentInsert) / ratio8B))

        Else

            ' The SubD branch needs SubDEnabledCheck to pass on the Last. Otherwise a message is
            ' shown and the command ends with Result.Success.
            If If(SubDEnabledCheck.Check(currentLast), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(24956), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(28178))
                Return Result.Success
            End If

            Dim peakInput As Integer = DataTables.GetInt(0)
            IntegerPrompt.GetInteger(StringTable.GetString(24724), DataTables.GetInt(0) <> 0, peakInput, DataTables.GetInt(33), DataTables.GetInt(3))
            ' peakHeight becomes the y value of the profile's middle point, so a larger input
            ' raises the profile and every vertex displacement with it.
            Dim peakHeight As Double = peakInput / DataTables.GetDouble(0)

            Dim attributes As ObjectAttributes
            ' The loop bound comes from the vertex count reader and the loop is inclusive. Any
            ' index at which VertexFinder returns Nothing is skipped by the check below.
            Dim lastVertexIndex As Integer = VertexCountReader.Read(SubDVertexListReader.Read(InsertSubDReader.Read(currentInsert)))

            For vertexIndex As Integer = DataTables.GetInt(0) To lastVertexIndex Step DataTables.GetInt(2)
                Dim vertex As SubDVertex = VertexFinder.Find(SubDVertexListReader.Read(InsertSubDReader.Read(currentInsert)), vertexIndex)

                If vertex IsNot Nothing Then
                    Dim vertexLocation As Point3d = VertexLocationReader.Read(vertex)
                    Dim closestPoint As Point3d = ClosestPointFinder.Find(BrepArrayConverter.Convert(currentLast), vertexLocation)
                    ' offset is the distance from the vertex to the nearest point on the Last's
                    ' Brep, minus the Insert's stored offset. A distance of 5 with a stored offset
                    ' of 3 gives 2, which later multiplies the profile height.
                    Dim offset As Double = PointDistance.Measure(closestPoint, vertexLocation) - InsertOffsetReader.Read(currentInsert)
                    ' The profile has three points sharing one z value: a start point, a peak at x
                    ' = SingletonHolder486.Read(currentLast) divided by a table value with y =
                    ' peakHeight, and an end at x = SingletonHolder486.Read(currentLast). It does
                    ' not depend on the vertex, so every vertex reads the same curve.
                    Dim profilePoints As Point3d() = New Point3d(DataTables.GetInt(1) - 1) {}
                    profilePoints(DataTables.GetInt(0)) = New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))
                    profilePoints(DataTables.GetInt(2)) = New Point3d(SingletonHolder486.Read(currentLast) / DataTables.GetDouble(1), peakHeight, DataTables.GetDouble(13))
                    profilePoints(DataTables.GetInt(4)) = New Point3d(SingletonHolder486.Read(currentLast), DataTables.GetDouble(13), DataTables.GetDouble(13))

                    Dim profileCurve As Curve = CurveInterpolator.Interpolate(profilePoints, DataTables.GetInt(1), CType(DataTables.GetInt(0), CurveKnotStyle), DefaultPlaneFactory.Create(), DefaultPlaneFactory.Create())

                    ' Three parameters are found on the Last's source curve: at its start point,
                    ' at the vertex and at its anchor point. They decide which vertices move and
                    ' how far along the curve each sits.
                    CurveParameterFinder.Find(CurveSourceFinder.Find(currentLast), PointReader.Read(CurveSourceFinder.Find(currentLast)), paramStart)
                    CurveParameterFinder.Find(CurveSourceFinder.Find(currentLast), vertexLocation, paramVertex)
                    CurveParameterFinder.Find(CurveSourceFinder.Find(currentLast), AnchorPointReader.Read(CurveSourceFinder.Find(currentLast)), paramEnd)

                    ' Vertices whose parameter is at or past the anchor point's parameter stay
                    ' where they are.
                    If paramVertex >= paramEnd Then
                        Continue For
                    End If

                    Dim position As Double

                    ' A vertex exactly at the start parameter gets a table value directly, instead
                    ' of the length of a trim between equal parameters.
                    If paramVertex = paramStart Then
                        position = DataTables.GetDouble(13)
                    Else
                        ' Otherwise position is the arc length of the source curve from its start
                        ' to the vertex. For example, a vertex 60 units along the curve probes the
                        ' profile at x = 60.
                        position = CurveLengthCalculator.Calculate(CurveTrimmer.Trim(CurveSourceFinder.Find(currentLast), paramStart, paramVertex))
                    End If

                    ' A line at x = position, spanning two table y values, crosses the profile;
                    ' the y of that crossing is the profile height at that distance.
                    Dim probeLine As New Line(New Point3d(position, DataTables.GetDouble(11), DataTables.GetDouble(13)), New Point3d(position, DataTables.GetDouble(12), DataTables.GetDouble(13)))

                    Dim intersections As CurveIntersections = CurveIntersector.Intersect(CurveConverter2.Convert(probeLine), profileCurve, DataTables.GetDouble(16), DataTables.GetDouble(16))

                    ' When the probe finds fewer crossings than the table count, for example
                    ' beyond the profile's x range, the vertex is skipped unmoved.
                    If CurveIntersectionCounter.Count(intersections) < DataTables.GetInt(2) Then
                        Continue For
                    End If

                    Dim hitPoint As Point3d = IntersectionPointReader.Read(CurveIntersectionAccess.GetEvent(intersections, DataTables.GetInt(0)))
                    Dim profileHeight As Double = PointYReader2.Read(hitPoint)

                    ' u and v come from the closest point on the first face of the Last's Brep,
                    ' and the normal is evaluated there on that same face.
                    SurfaceClosestPointSetter.Find(FaceExtractor.Extract(BrepAccess.GetFaces(BrepArrayConverter.Convert(currentLast)), DataTables.GetInt(0)), vertexLocation, surfaceU, surfaceV)
                    Dim normal As Vector3d = VectorOps.Normal(FaceExtractor.Extract(BrepAccess.GetFaces(BrepArrayConverter.Convert(currentLast)), DataTables.GetInt(0)), surfaceU, surfaceV)
                    ' The normal goes through VectorNormalizer.Apply only when the classifier
                    ' value is below the table threshold; otherwise it is used as evaluated.
                    If VectorAxisClassifierC.Classify(normal) < DataTables.GetDouble(13) Then
                        VectorNormalizer.Apply(normal)
                    End If

                    ' The displacement is the normal scaled by offset × profileHeight. An offset
                    ' of 2 with a profile height of 3 scales it by 6, and an offset of zero gives
                    ' no displacement.
                    Dim displacement As Vector3d = VectorScaler3.Scale(offset * profileHeight, normal)
                    Dim targetPoint As Point3d = MidpointCalculator.Calculate(vertexLocation, displacement)

                    VertexMover.Move(VertexFinder.Find(SubDVertexListReader.Read(InsertSubDReader.Read(currentInsert)), vertexIndex), targetPoint, DataTables.GetInt(2) <> 0)
                End If
            Next

            attributes = New ObjectAttributes()
            ' Attributes for the new object come from the document settings and are then named
            ' from a string-table entry.
            attributes = AttributeBuilder.Build(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()))
            AttributeNameSetter.SetName(attributes, StringTable.GetString(24784))

            ' The Insert's current object id is passed to ObjectAddOperator.Apply before the next
            ' line replaces it with the id that SubDAdder.Add returns. Reversing the two lines
            ' would pass the new id instead.
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), InsertObjectIdReader.Read(currentInsert), DataTables.GetInt(2) <> 0)
            InsertObjectIdWriter.Write(currentInsert, SubDAdder.Add(DocumentAccess2.GetObjects(doc), InsertSubDReader.Read(currentInsert), attributes))

            ' SubDUpdater.Update runs on the Insert's SubD only after the SubD has been added to
            ' the document.
            SubDUpdater.Update(InsertSubDReader.Read(currentInsert), DataTables.GetInt(0) <> 0)
        End If

        ' Both branches end here with a table-derived Result; only the validity and SubD checks
        ' return Result.Success directly.
        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class
End Namespace
