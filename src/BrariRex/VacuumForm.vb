' Runs a Rhino command that reshapes a SubD, either the Last form or the insert, against the foot
' mesh, then writes the result back to the plug-in's Last or Insert object and refreshes the
' panel. RunCommand works as one pass: license and state checks, choice of target, an option
' prompt, then either the Insert branch (drop vertices onto the foot and refine) or the Form
' branch (pull vertices onto an offset foot mesh, then blend regions back toward an untouched
' copy). Later steps can measure sections, trim and rebuild the insert, re-add the insert, and fit
' the bottom SubD to an offset of the new form. Tuning numbers come from IntTable and prompts and
' object names from StringTable, both by index. View redraw stays off across all document edits.
Option Explicit On
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.Collections
Imports System.Windows.Forms

Namespace BrariRex
    ''' <summary>
    ''' Rhino identifies the command by this Guid. The ScriptRunner style lets the command run other
    ''' commands through RhinoApp.RunScript, which the insert trim step relies on.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("a550e6df-2d33-4973-89a6-92dbcd0e683a")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class VacuumForm
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a reference in a static property.
            _instance = Me
        End Sub

        '''<summary>The only instance of this command.</summary>
        Private Shared _instance As VacuumForm
        ''' <summary>
        ''' Returns the instance stored by the constructor. It stays Nothing until Rhino has created
        ''' the command.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As VacuumForm
            Get
                Return _instance
            End Get
        End Property

        ' Command script name
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The name typed at the Rhino command line to start this command.
                Return "PC_VacuumForm"
            End Get
        End Property

        ''' <summary>
        ''' Returns Failure for an invalid license, an existing bottom, or a trim that cuts nothing.
        ''' It returns Success in every other case, including each stop with a message and an empty
        ''' form choice. All early returns come before redraw is turned off, except the failed trim,
        ''' which turns it back on itself.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
            ' These locals are declared up front because several are passed ByRef as out
            ' parameters to Rhino calls (closest-point parameters, intersection results). lowestPt
            ' and lowestPt2 are shared across all vertices, so each keeps its last value from one
            ' vertex to the next.
            Dim mainOBJ As SubD = Nothing
            Dim mainID As Guid = Nothing
            Dim footPreviewID As Guid = Nothing
            Dim lowestPt As Point3d
            Dim lowestPt2 As Point3d
            Dim brepHits As Point3d() = Nothing
            Dim outlineParam As Double
            Dim crossStart As Point3d
            Dim curveParam As Double
            Dim faceU As Double, faceV As Double
            Dim edgeParam As Double
            Dim baseU As Double, baseV As Double
            Dim sectionCurves As Curve() = Nothing
            Dim trimCurves As Curve() = Nothing
            Dim anchorParam As Double
            Dim bottomParam As Double
            Dim surfU As Double, surfV As Double
            Dim crossEnd As Point3d

            ' The license gate comes before any document or panel state is touched.
            If Not BrariRexPlugIn.Instance.IsLicenseValid() Then
                BrariRexPlugIn.Instance.ShowLicenseMessage()
                Return Result.Failure
            End If

            ' The plug-in's document state is loaded on demand so that Last, Insert, Bottom and
            ' Foot below are filled for this document.
            If Not BrariRexPlugIn.Instance.IsDocumentLoaded() Then BrariRexPlugIn.Instance.LoadDocument(doc, True, True, False)

            ' VB's And evaluates both sides. The command stops with Success when the Last object
            ' does not exist and the active module equals the table string.
            If Not BrariRexPlugIn.Instance.Last.Exists And BrariRexPlugIn.Instance.ActiveModule = StringTable.GetString(19922) Then
                MsgBox("Same person/mesh exists in the document." & vbLf & vbLf _
                                                & "You cannot create the same person/mesh more than once.", MsgBoxStyle.OkOnly, "BrariRex")
                Return Result.Success
            End If

            ' Clears the busy state and re-enables the command panel before the remaining checks,
            ' so a stop with a message still leaves the panel usable.
            BrariRexPlugIn.Instance.SetBusy(False)
            BrariRexPlugIn.Instance.m_UserControl.CommandPanel.Enabled = True
            ' The settings flag is checked before any geometry is read. An existing bottom is the
            ' one state check here that returns Failure.
            If BrariRexPlugIn.Instance.Settings.BottomAdded Then
                MsgBox("Bottom already exists, you cannot add bottom.", MsgBoxStyle.OkOnly, "BrariRex")
                Return Result.Failure
            End If

            Dim Last3d As Last = BrariRexPlugIn.Instance.Last
            Dim Insert3d As Insert = BrariRexPlugIn.Instance.Insert
            Dim Bottom3d As Bottom = BrariRexPlugIn.Instance.Bottom
            Dim Foot3d As Foot = BrariRexPlugIn.Instance.Foot
            Dim settings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
            Dim plugin As BrariRexPlugIn = BrariRexPlugIn.Instance

            ' Both forms are read from Last's SubD fields, so the command does nothing without
            ' one.
            If Not Last3d.HasSubD Then
                MsgBox("Please select a person and run Vacuum Form.", MsgBoxStyle.OkOnly, "BrariRex")
                Return Result.Success
            End If

            Dim SelectMethod As String = "Form"
            Dim SelectMethods As String() = New String() {"Form"}
            ' ReDim Preserve grows the array by one while keeping its contents. Example: {"Form"}
            ' has length 1, so ReDim to upper bound 1 gives length 2, and "Insert" goes into index
            ' 1. The list grows only when an insert exists and Last is not a SubD.
            If Insert3d.Exists And Not Last3d.IsSubD Then
                ReDim Preserve SelectMethods(SelectMethods.Length)
                SelectMethods(SelectMethods.Length - 1) = "Insert"
            End If

            If SelectMethods.Length > 1 Then
                ' The user is asked only when two choices exist; otherwise SelectMethod stays
                ' "Form".
                SelectMethod = SelectFromList(SelectMethods, "Select a printing form.", "Form")
                ' VB compares Nothing equal to an empty string, so an empty or Nothing choice both
                ' end the command with Success.
                If SelectMethod = Nothing Then
                    Return Result.Success
                End If
            End If

            ' Only the chosen target gets Build(True), and that happens before its SubD and
            ' document id are read below.
            If SelectMethod = "Insert" Then Insert3d.Build(True)
            If SelectMethod = "Form" Then Last3d.Build(True)

            ' IsOpenPipe and IsSubD together pick one of four Last slots. The same pair later
            ' picks the slot the result is written back into, so the two choices must stay in
            ' step.
            If SelectMethod = "Form" Then
                If Last3d.IsOpenPipe Then
                    If Last3d.IsSubD Then
                        mainOBJ = Last3d.OpenPipeSubD
                        mainID = Last3d.OpenPipeSubDID
                    Else
                        mainOBJ = Last3d.OpenPipeForm
                        mainID = Last3d.OpenPipeFormID
                    End If
                Else
                    If Last3d.IsSubD Then
                        mainOBJ = Last3d.ClosedSubD
                        mainID = Last3d.ClosedSubDID
                    Else
                        mainOBJ = Last3d.ClosedForm
                        mainID = Last3d.ClosedFormID
                    End If
                End If
            ElseIf SelectMethod = "Insert" Then
                ' Insert mode refuses to run while a surface loft is active in the document
                ' settings.
                If settings.SurfaceLoftActive Then
                    MsgBox("Please finish surface loft before vacuum form.", MsgBoxStyle.OkOnly, "BrariRex")
                    Return Result.Success
                End If
                If Insert3d.Exists Then
                    mainOBJ = Insert3d.SubD
                    mainID = Insert3d.SubDID
                Else
                    MsgBox("You haven't added insert.", MsgBoxStyle.OkOnly, "BrariRex")
                    Return Result.Success
                End If
            End If

            ' Both flags start False. With redrawSteps set, every vertex edit replaces the
            ' document object and redraws. showSteps also raises a preview copy of the foot and
            ' runs several passes.
            Dim showSteps As Boolean = False
            Dim redrawSteps As Boolean = False
            ' Defaults come from IntTable by index. The same table entries also serve as bounds,
            ' offsets and comparison values further down, so changing one entry can affect several
            ' steps.
            Dim offsetRatio As Double = IntTable.GetDouble(21)
            Dim iterations As Integer = IntTable.GetInt(5)
            Dim sideBlend As Integer = IntTable.GetInt(11)
            Dim edgeBlend As Integer = IntTable.GetInt(11)
            Dim innerBlend As Integer = IntTable.GetInt(15)
            Dim innerLimit As Integer = IntTable.GetInt(16)
            Dim insertBlend As Integer = IntTable.GetInt(15)
            Dim offsetDistance As Double = IntTable.GetDouble(13)
            Dim rebuildInsert As Boolean = True

            Dim go As New GetOption()
            go.SetCommandPrompt(StringTable.GetString(18730))
            ' AcceptNothing lets Enter end the prompt with the current option values.
            go.AcceptNothing(True)

            ' OptionDouble keeps the value between the lower and upper limits given after the
            ' initial value. The ratio option is offered only in Insert mode.
            Dim optOffsetRatio As New OptionDouble(offsetRatio, IntTable.GetDouble(13), IntTable.GetDouble(21))
            If SelectMethod = "Insert" Then go.AddOptionDouble(StringTable.GetString(18799), optOffsetRatio)
            ' Measuring is forced on for Form and off for Insert before the toggle is built. The
            ' toggle is offered only when Last is a SubD or the mode is Form, so in Insert mode
            ' with a non-SubD Last, measuring stays off.
            If SelectMethod = "Form" Then
                settings.VacuumMeasure = True
            Else
                settings.VacuumMeasure = False
            End If

            Dim optMeasure As New OptionToggle(settings.VacuumMeasure, "Off", "On")
            If Last3d.IsSubD Or SelectMethod = "Form" Then go.AddOptionToggle(StringTable.GetString(18405), optMeasure)
            Dim optTrimInsert As New OptionToggle(settings.VacuumTrimInsert, "Off", "On")
            If SelectMethod = "Insert" Then go.AddOptionToggle(StringTable.GetString(18390), optTrimInsert)
            Dim optFitBottom As New OptionToggle(settings.VacuumFitBottom, "Off", "On")
            ' Fit-bottom is offered only in Form mode, when a bottom exists and its type number
            ' equals the table value.
            If SelectMethod = "Form" And Bottom3d.Exists And Bottom3d.BottomTypeByNumber = IntTable.GetDouble(9) Then go.AddOptionToggle(StringTable.GetString(18189), optFitBottom)

            Dim optIterations As New OptionInteger(iterations, 1, IntTable.GetInt(17))
            go.AddOptionInteger(StringTable.GetString(18285), optIterations)
            ' Every blend option allows -1 as its lower bound. Each blend step below treats -1 as
            ' "skip this blend".
            Dim optSideBlend As New OptionInteger(sideBlend, -1, IntTable.GetInt(3))
            If SelectMethod = "Form" Then go.AddOptionInteger(StringTable.GetString(18247), optSideBlend)
            Dim optEdgeBlend As New OptionInteger(edgeBlend, -1, IntTable.GetInt(3))
            If SelectMethod = "Form" Then go.AddOptionInteger(StringTable.GetString(18111), optEdgeBlend)
            Dim optInnerBlend As New OptionInteger(innerBlend, -1, IntTable.GetInt(3))
            If SelectMethod = "Form" Then go.AddOptionInteger(StringTable.GetString(18072), optInnerBlend)
            Dim optInnerLimit As New OptionInteger(innerLimit, -1, IntTable.GetInt(3))
            If SelectMethod = "Form" Then go.AddOptionInteger(StringTable.GetString(18148), optInnerLimit)
            Dim optInsertBlend As New OptionInteger(insertBlend, -1, IntTable.GetInt(3))
            If SelectMethod = "Form" And Insert3d.Exists Then go.AddOptionInteger(StringTable.GetString(18117), optInsertBlend)
            Dim optOffsetDistance As New OptionDouble(offsetDistance, IntTable.GetDouble(22), IntTable.GetDouble(23))
            If SelectMethod = "Form" Then go.AddOptionDouble(StringTable.GetString(17965), optOffsetDistance)
            Dim optRebuildInsert As New OptionToggle(rebuildInsert, "Off", "On")
            If SelectMethod = "Form" And Insert3d.Exists Then go.AddOptionToggle(StringTable.GetString(17974), optRebuildInsert)

            Dim res As GetResult
            ' go.Get returns Option each time the user changes an option, so the prompt repeats.
            ' Any other result, such as Enter or Cancel, ends the loop, and the command goes on
            ' with the current option values.
            While True
                res = go.Get()
                If res <> GetResult.Option Then
                    Exit While
                End If
            End While

            ' Values are read from every option, including those never added to the prompt; those
            ' keep their initial defaults. insertBlend is read only when an insert exists.
            offsetRatio = optOffsetRatio.CurrentValue
            settings.VacuumTrimInsert = optTrimInsert.CurrentValue
            settings.VacuumMeasure = optMeasure.CurrentValue
            iterations = optIterations.CurrentValue
            settings.VacuumFitBottom = optFitBottom.CurrentValue
            sideBlend = optSideBlend.CurrentValue
            edgeBlend = optEdgeBlend.CurrentValue
            innerBlend = optInnerBlend.CurrentValue
            innerLimit = optInnerLimit.CurrentValue
            If Insert3d.Exists Then insertBlend = optInsertBlend.CurrentValue
            offsetDistance = optOffsetDistance.CurrentValue
            rebuildInsert = optRebuildInsert.CurrentValue
            ' Redraw stays off through all edits. Only the end and the stop of a trim that finds
            ' nothing to cut return after this point, and both turn it back on.
            doc.Views.RedrawEnabled = False

            ' Insert: drop the vertices onto the foot mesh
            If SelectMethod = "Insert" Then
                ' The new ObjectAttributes instance is replaced at once by the settings object
                ' cast to ObjectAttributes. The name is then set on that object.
                Dim subdAttributes As New ObjectAttributes()
                subdAttributes = CType(settings.VacuumAttributes, ObjectAttributes)
                subdAttributes.Name = StringTable.GetString(18003)
                Dim footAttributes As New ObjectAttributes()
                footAttributes = CType(settings.InsertAttributes, ObjectAttributes)
                footAttributes.Name = StringTable.GetString(17823)
                ' Collects the ids of vertices whose lowest foot hit is not below them. Refinement
                ' skips these ids, and the offset-ratio step works only on them.
                Dim freeVertices As New List(Of Integer)
                Dim passes As Integer
                ' A duplicate is used so that the preview translations below move only the copy
                ' and never Foot3d.Mesh.
                Dim footMesh As Mesh = Foot3d.Mesh.DuplicateMesh()
                If showSteps Then
                    passes = IntTable.GetInt(3)
                    doc.Objects.Delete(Foot3d.MeshID, True)
                    footMesh.Translate(New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), passes / IntTable.GetDouble(24)))
                    footPreviewID = doc.Objects.AddMesh(footMesh, footAttributes)
                Else
                    passes = 1
                End If

                ' passes is 1 unless showSteps is set, in which case it comes from the table.
                For pass As Integer = 0 To passes - 1
                    Dim vertexCount As Integer = mainOBJ.Vertices.Count
                    ' Ids run from 0 through Count inclusive. Find returns Nothing for ids with no
                    ' vertex, and those ids are skipped.
                    For id As Integer = 0 To vertexCount
                        Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                        If vertex IsNot Nothing Then
                            Dim pt As Point3d = vertex.ControlNetPoint
                            ' The ray is vertical through the control point and reaches a table
                            ' distance above and below it, so it finds foot hits at any height
                            ' within that span.
                            Dim ray As New Line(New Point3d(pt.X, pt.Y, pt.Z - IntTable.GetDouble(12)), New Point3d(pt.X, pt.Y, pt.Z + IntTable.GetDouble(12)))
                            Dim hits As Point3d() = Intersection.MeshLine(footMesh, ray)
                            If hits.Length = 0 Then
                                Continue For
                            End If
                            ' smallZ starts at the ray's reach value, and only hits below it
                            ' count. The lowest of them becomes lowestPt.
                            Dim smallZ As Double = IntTable.GetDouble(12)
                            For Each hit As Point3d In hits
                                If hit.Z < smallZ Then
                                    smallZ = hit.Z
                                    lowestPt = hit
                                End If
                            Next
                            ' A vertex moves only down onto the foot. A vertex with the foot at or
                            ' above its own height is recorded as free instead.
                            If lowestPt.Z < pt.Z Then
                                Dim planePt As Point3d = Last3d.LongHeelGirthPlane.ClosestPoint(lowestPt)
                                ' The move is allowed only when the vertex X lies below the X of
                                ' its nearest point on the long heel girth plane plus Length times
                                ' a table factor. Vertices past that limit keep their position.
                                If pt.X < planePt.X + Last3d.Length * IntTable.GetDouble(25) Then mainOBJ.Vertices.Find(id).SetControlNetPoint(lowestPt, True)
                                If redrawSteps Then
                                    doc.Objects.Delete(mainID, True)
                                    mainID = doc.Objects.AddSubD(mainOBJ, subdAttributes)
                                    doc.Views.Redraw()
                                End If
                            Else
                                freeVertices.Add(id)
                            End If
                        End If
                    Next
                    ' Refreshes the SubD's cached surface mesh after the control-net edits, before
                    ' the next pass or step reads it.
                    mainOBJ.UpdateSurfaceMeshCache(False)
                    ' For the step preview, the foot copy is shifted along Z by table amounts,
                    ' re-added so the next pass is drawn at the new height, and shifted again
                    ' afterward.
                    If showSteps Then
                        doc.Objects.Delete(mainID, True)
                        mainID = doc.Objects.AddSubD(mainOBJ, subdAttributes)
                        doc.Objects.Delete(footPreviewID, True)
                        footMesh.Translate(New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(26)))
                        footMesh.Translate(New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(21)))
                        footPreviewID = doc.Objects.AddMesh(footMesh, footAttributes)
                        doc.Views.Redraw()
                        footMesh.Translate(New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(27)))
                    End If
                Next

                ' After a preview, the raised copy is removed and the original foot mesh is added
                ' back, and its new id is stored on Foot3d.
                If showSteps Then
                    doc.Objects.Delete(footPreviewID, True)
                    Foot3d.MeshID = doc.Objects.AddMesh(Foot3d.Mesh, footAttributes)
                End If

                ' Refinement runs iterations minus one times, because the drop above counts as the
                ' first. Example: iterations = 3 gives loop values 0 and 1, so two refinement
                ' passes.
                If iterations > 1 Then
                    For iteration As Integer = 0 To iterations - 2
                        ' The Brep is rebuilt from the current SubD at the start of each pass, so
                        ' each pass measures the surface left by the previous one.
                        Dim currentBrep As Brep = mainOBJ.ToBrep()
                        Dim vertexCount As Integer = mainOBJ.Vertices.Count
                        For id As Integer = 0 To vertexCount
                            ' Free vertices are left out, so refinement moves only vertices that
                            ' were dropped or lay over the foot.
                            If Not freeVertices.Contains(id) Then
                                Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                                If vertex IsNot Nothing Then
                                    Dim pt As Point3d = vertex.ControlNetPoint
                                    Dim ray As New Line(New Point3d(pt.X, pt.Y, pt.Z - IntTable.GetDouble(12)), New Point3d(pt.X, pt.Y, pt.Z + IntTable.GetDouble(12)))
                                    Dim hits As Point3d() = Intersection.MeshLine(Foot3d.Mesh, ray)
                                    If hits.Length = 0 Then
                                        Continue For
                                    End If
                                    Dim smallZ As Double = IntTable.GetDouble(12)
                                    For Each hit As Point3d In hits
                                        If hit.Z < smallZ Then
                                            smallZ = hit.Z
                                            lowestPt2 = hit
                                        End If
                                    Next
                                    Dim brepRay As New Line(New Point3d(pt.X, pt.Y, pt.Z - IntTable.GetDouble(12)), New Point3d(pt.X, pt.Y, pt.Z + IntTable.GetDouble(12)))
                                    Dim overlapCurves As Curve() = Nothing
                                    ' The same vertical line is cut against the SubD's Brep.
                                    ' brepHits(0) is simply the first hit returned, and a vertex
                                    ' with no Brep hit is left as it is.
                                    Intersection.CurveBrep(brepRay.ToNurbsCurve(), currentBrep, IntTable.GetDouble(16), overlapCurves, brepHits)
                                    Dim brepPt As Point3d = Point3d.Origin
                                    If brepHits.Length > 0 Then
                                        brepPt = brepHits(0)
                                        ' gap is the height from the surface hit down or up to the
                                        ' lowest foot hit. The control point moves in Z by gap
                                        ' times a table factor, which pulls the smooth surface
                                        ' toward the foot over successive passes.
                                        Dim gap As Double = lowestPt2.Z - brepPt.Z
                                        Dim movedPt As New Point3d(pt.X, pt.Y, pt.Z + gap * IntTable.GetDouble(28))
                                        Dim planePt As Point3d = Last3d.LongHeelGirthPlane.ClosestPoint(movedPt)
                                        If pt.X < planePt.X + Last3d.Length * IntTable.GetDouble(25) Then mainOBJ.Vertices.Find(id).SetControlNetPoint(movedPt, True)
                                        If redrawSteps Then
                                            doc.Objects.Delete(mainID, True)
                                            mainID = doc.Objects.AddSubD(mainOBJ, subdAttributes)
                                            doc.Views.Redraw()
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        mainOBJ.UpdateSurfaceMeshCache(False)
                    Next
                End If

                ' The ratio step runs only when offsetRatio differs from its default, which is
                ' also the option's upper limit.
                If offsetRatio <> IntTable.GetDouble(21) Then
                    For index As Integer = 0 To freeVertices.Count - 1
                        Dim vertex As SubDVertex = mainOBJ.Vertices.Find(freeVertices(index))
                        If vertex IsNot Nothing Then
                            Dim pt As Point3d = vertex.ControlNetPoint
                            ' The vertical test uses the vertex's point on the limit surface, not
                            ' its control point. A free vertex whose surface point has no foot hit
                            ' on that line is skipped.
                            Dim surfacePt As Point3d = vertex.SurfacePoint()
                            Dim ray As New Line(New Point3d(surfacePt.X, surfacePt.Y, surfacePt.Z - IntTable.GetDouble(12)), New Point3d(surfacePt.X, surfacePt.Y, surfacePt.Z + IntTable.GetDouble(12)))
                            Dim hits As Point3d() = Intersection.MeshLine(Foot3d.Mesh, ray)
                            If hits.Length = 0 Then
                                Continue For
                            End If
                            Dim smallZ As Double = IntTable.GetDouble(12)
                            Dim lowestHit As Point3d
                            For Each hit As Point3d In hits
                                If hit.Z < smallZ Then
                                    smallZ = hit.Z
                                    lowestHit = hit
                                End If
                            Next
                            ' Crease-tagged vertices keep their position.
                            If vertex.Tag <> SubDVertexTag.Crease Then
                                ' The surface point is joined to its closest point on the insert
                                ' outline. If that segment crosses the foot mesh, the vertex is
                                ' skipped.
                                Insert3d.OutlineCurve.ClosestPoint(surfacePt, outlineParam)
                                Dim outlinePt As Point3d = Insert3d.OutlineCurve.PointAt(outlineParam)
                                Dim toOutline As New Line(surfacePt, outlinePt)
                                Dim outlineHits As Point3d() = Intersection.MeshLine(Foot3d.Mesh, toOutline)
                                If outlineHits.Count() > 0 Then
                                    Continue For
                                End If
                                ' downLine hangs straight down from the outline point by a table
                                ' length. The rotation axis is horizontal, since it is the cross
                                ' product of world Z and the direction from the outline point to
                                ' the surface point.
                                Dim downLine As New Line(outlinePt, New Point3d(outlinePt.X, outlinePt.Y, outlinePt.Z - IntTable.GetDouble(29)))
                                Dim direction As Vector3d = New Vector3d(surfacePt) - New Vector3d(outlinePt)
                                Dim axis As Vector3d = Vector3d.CrossProduct(Vector3d.ZAxis, direction)
                                Dim turn As Double = IntTable.GetDouble(21)
                                Dim testLine As New Line(outlinePt, New Point3d(outlinePt.X, outlinePt.Y, outlinePt.Z - IntTable.GetDouble(29)))
                                ' A trial rotation of a copy decides the sense of turning. If the
                                ' rotated end lies farther from the surface point than the
                                ' unrotated end, turn takes the other table value.
                                Dim rotation As Transform = Transform.Rotation(IntTable.GetDouble(30), axis, outlinePt)
                                testLine.Transform(rotation)
                                If testLine.PointAtLength(testLine.Length).DistanceTo(surfacePt) > downLine.PointAtLength(downLine.Length).DistanceTo(surfacePt) Then turn = IntTable.GetDouble(27)
                                Dim touched As Boolean = False
                                ' downLine is transformed in place, so each step adds another
                                ' equal rotation about the outline point. The loop stops at the
                                ' first step where the line meets the foot mesh; if no step meets
                                ' it, the vertex is not moved.
                                For stepIndex As Integer = 0 To IntTable.GetInt(18)
                                    rotation = Transform.Rotation(turn * IntTable.GetDouble(21) * IntTable.GetDouble(31) / IntTable.GetDouble(32), axis, outlinePt)
                                    downLine.Transform(rotation)
                                    Dim stepHits As Point3d() = Intersection.MeshLine(Foot3d.Mesh, downLine)
                                    If stepHits.Count() > 0 Then
                                        touched = True
                                        Exit For
                                    End If
                                Next
                                ' The vertical line at the vertex XY and the swung downLine are
                                ' brought together by ClosestPoints. crossStart is the point on
                                ' the vertical line nearest the swung line.
                                If touched Then
                                    Dim upLine As New Line(New Point3d(pt.X, pt.Y, IntTable.GetDouble(11)), New Point3d(pt.X, pt.Y, IntTable.GetDouble(12)))
                                    crossEnd = Nothing
                                    upLine.ToNurbsCurve().ClosestPoints(downLine.ToNurbsCurve(), crossStart, crossEnd)
                                    Dim controlPt As New Point3d(pt)
                                    Dim blendLine As New Line(crossStart, controlPt)
                                    Dim blendCurve As NurbsCurve = blendLine.ToNurbsCurve()
                                    ' The new control point lies along the segment from crossStart
                                    ' to the current control point, at offsetRatio of its length.
                                    ' Example: with a segment 8 long and a ratio of 0.25, it lands
                                    ' 2 from crossStart. The same X limit as the drop step
                                    ' applies.
                                    Dim blendPt As Point3d = blendCurve.PointAtLength(blendCurve.GetLength() * offsetRatio)
                                    Dim planePt As Point3d = Last3d.LongHeelGirthPlane.ClosestPoint(blendPt)
                                    If pt.X < planePt.X + Last3d.Length * IntTable.GetDouble(25) Then mainOBJ.Vertices.Find(freeVertices(index)).SetControlNetPoint(blendPt, True)
                                    If redrawSteps Then
                                        doc.Objects.Delete(mainID, True)
                                        mainID = doc.Objects.AddSubD(mainOBJ, subdAttributes)
                                        doc.Views.Redraw()
                                    End If
                                End If
                            End If
                        End If
                    Next
                    mainOBJ.UpdateSurfaceMeshCache(False)
                End If

                ' The document object is replaced by a fresh one from the edited SubD, and mainID
                ' now holds the new id.
                doc.Objects.Delete(mainID, True)
                mainID = doc.Objects.AddSubD(mainOBJ, subdAttributes)
                doc.Views.Redraw()
            End If

            ' Form: pull the vertices onto the offset foot mesh
            If SelectMethod = "Form" Then
                Dim formAttributes As New ObjectAttributes()
                formAttributes = CType(settings.FormAttributes, ObjectAttributes)
                formAttributes.Name = StringTable.GetString(17904)
                ' An untouched duplicate of the form is kept. Every blend step below matches
                ' vertices to it by id and moves them back toward its positions.
                Dim copy As GeometryBase = mainOBJ.Duplicate()
                Dim originalSubD As SubD = TryCast(copy, SubD)
                Dim offsetMesh As Mesh = Foot3d.Mesh.DuplicateMesh()
                ' The first offset, by a table distance, shows which way the mesh offsets: when the
                ' max X of the result is below the foot's, it offsets inward. The foot is then
                ' offset by offsetDistance, its sign turned when the mesh offsets inward, so a
                ' positive distance goes outward and a negative one inward.
                If offsetDistance <> IntTable.GetDouble(13) Then
                    offsetMesh = offsetMesh.Offset(IntTable.GetDouble(21))
                    If offsetDistance > IntTable.GetDouble(13) Then
                        Dim footMaxX As Double = Foot3d.Mesh.GetBoundingBox(True).Max.X
                        If footMaxX > offsetMesh.GetBoundingBox(True).Max.X Then offsetMesh = Foot3d.Mesh.Offset(-offsetDistance) Else offsetMesh = Foot3d.Mesh.Offset(offsetDistance)
                    Else
                        Dim footMaxX As Double = Foot3d.Mesh.GetBoundingBox(True).Max.X
                        If footMaxX < offsetMesh.GetBoundingBox(True).Max.X Then offsetMesh = Foot3d.Mesh.Offset(offsetDistance) Else offsetMesh = Foot3d.Mesh.Offset(-offsetDistance)
                    End If
                End If

                Dim currentBrep As Brep = mainOBJ.ToBrep()
                Dim vertexCount As Integer = mainOBJ.Vertices.Count
                ' Each vertex snaps its control point to the nearest point on the offset foot
                ' mesh, unless the skip test below excludes it.
                For id As Integer = 0 To vertexCount
                    Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                    If vertex IsNot Nothing Then
                        Dim pt As Point3d = vertex.ControlNetPoint
                        If Last3d.IsOpenPipe Then
                            Dim brepPt As Point3d = Last3d.OpenPipeBrep.ClosestPoint(pt)
                            Dim brepDist As Double = brepPt.DistanceTo(pt)
                            Last3d.CLb.ClosestPoint(pt, curveParam)
                            Dim curvePt As Point3d = Last3d.CLb.PointAt(curveParam)
                            Dim curveDist As Double = curvePt.DistanceTo(pt)
                            ' Vertices lying within Length times a table factor of the Last's
                            ' Brep, but farther than that from its curve, keep their position. The
                            ' same rule is repeated in the iteration loop.
                            If curveDist > Last3d.Length * IntTable.GetDouble(10) And brepDist < Last3d.Length * IntTable.GetDouble(10) Then
                                Continue For
                            End If
                        Else
                            Dim brepPt As Point3d = Last3d.ClosedBrep.ClosestPoint(pt)
                            Dim brepDist As Double = brepPt.DistanceTo(pt)
                            Last3d.ClosedCurve.ClosestPoint(pt, curveParam)
                            Dim curvePt As Point3d = Last3d.ClosedCurve.PointAt(curveParam)
                            Dim curveDist As Double = curvePt.DistanceTo(pt)
                            If curveDist > Last3d.Length * IntTable.GetDouble(10) And brepDist < Last3d.Length * IntTable.GetDouble(10) Then
                                Continue For
                            End If
                        End If
                        Dim meshPt As Point3d = offsetMesh.ClosestPoint(pt)
                        mainOBJ.Vertices.Find(id).SetControlNetPoint(meshPt, True)
                    End If
                    If redrawSteps Then
                        doc.Objects.Delete(mainID, True)
                        mainID = doc.Objects.AddSubD(mainOBJ, formAttributes)
                        doc.Views.Redraw()
                    End If
                Next

                ' Unlike the Insert refinement, this loop runs the full iterations count once
                ' iterations exceeds one. Example: iterations = 3 gives three passes after the
                ' initial snap.
                If iterations > 1 Then
                    For iteration As Integer = 0 To iterations - 1
                        currentBrep = mainOBJ.ToBrep()
                        Dim count As Integer = mainOBJ.Vertices.Count
                        For id As Integer = 0 To count
                            Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                            If vertex IsNot Nothing Then
                                Dim pt As Point3d = vertex.ControlNetPoint
                                If Last3d.IsOpenPipe Then
                                    Dim brepPt As Point3d = Last3d.OpenPipeBrep.ClosestPoint(pt)
                                    Dim brepDist As Double = brepPt.DistanceTo(pt)
                                    Last3d.CLb.ClosestPoint(pt, curveParam)
                                    Dim curvePt As Point3d = Last3d.CLb.PointAt(curveParam)
                                    Dim curveDist As Double = curvePt.DistanceTo(pt)
                                    If curveDist > Last3d.Length * IntTable.GetDouble(10) And brepDist < Last3d.Length * IntTable.GetDouble(10) Then
                                        Continue For
                                    End If
                                Else
                                    Dim brepPt As Point3d = Last3d.ClosedBrep.ClosestPoint(pt)
                                    Dim brepDist As Double = brepPt.DistanceTo(pt)
                                    Last3d.ClosedCurve.ClosestPoint(pt, curveParam)
                                    Dim curvePt As Point3d = Last3d.ClosedCurve.PointAt(curveParam)
                                    Dim curveDist As Double = curvePt.DistanceTo(pt)
                                    If curveDist > Last3d.Length * IntTable.GetDouble(10) And brepDist < Last3d.Length * IntTable.GetDouble(10) Then
                                        Continue For
                                    End If
                                End If
                                ' The shift is the vector from the form's surface, at its point
                                ' nearest the control point, to the offset mesh. The control point
                                ' moves by a table fraction of it, so the surface rather than the
                                ' control net approaches the mesh.
                                Dim meshPt As Point3d = offsetMesh.ClosestPoint(pt)
                                Dim surfacePt As Point3d = currentBrep.ClosestPoint(pt)
                                Dim shift As Vector3d = New Vector3d(meshPt) - New Vector3d(surfacePt)
                                Dim scaledShift As Vector3d = IntTable.GetDouble(28) * shift
                                Dim movedPt As Point3d = pt + scaledShift
                                mainOBJ.Vertices.Find(id).SetControlNetPoint(movedPt, True)
                            End If
                            If redrawSteps Then
                                doc.Objects.Delete(mainID, True)
                                mainID = doc.Objects.AddSubD(mainOBJ, formAttributes)
                                doc.Views.Redraw()
                            End If
                        Next
                    Next
                End If

                ' The blends run in a fixed order: side, inner, edge, then insert. Each one starts
                ' from the position left by the previous one, so their effects add up.
                If sideBlend <> -1 Then
                    Dim count As Integer = mainOBJ.Vertices.Count
                    For id As Integer = 0 To count
                        Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                        Dim originalVertex As SubDVertex = originalSubD.Vertices.Find(id)
                        If vertex IsNot Nothing And originalVertex IsNot Nothing Then
                            Dim pt As Point3d = vertex.ControlNetPoint
                            Dim originalPt As Point3d = originalVertex.ControlNetPoint
                            Dim planePt As Point3d = Last3d.LongHeelGirthPlane.ClosestPoint(pt)
                            ' Vertices on the far side of the long heel girth plane in X go all
                            ' the way back to their original position.
                            If pt.X > planePt.X Then
                                mainOBJ.Vertices.Find(id).SetControlNetPoint(originalPt, True)
                            Else
                                Dim dist As Double = planePt.DistanceTo(pt)
                                ' Within limit of the plane, the vertex moves back by the table
                                ' value at 21 minus dist/limit times the vector to its original
                                ' position. The factor changes linearly with distance, reaching
                                ' that value minus one at dist = limit. Vertices at or beyond
                                ' limit stay where they are.
                                Dim limit As Double = sideBlend / IntTable.GetDouble(0) * Last3d.Length
                                If dist < limit Then
                                    Dim back As Vector3d = originalPt - pt
                                    back = (IntTable.GetDouble(21) - dist / limit) * back
                                    Dim blendPt As Point3d = pt + back
                                    mainOBJ.Vertices.Find(id).SetControlNetPoint(blendPt, True)
                                End If
                            End If
                        End If
                    Next
                End If

                ' Distance is measured from the Last Brep's first face to the current control
                ' point. Both limits are percentages, via the table divisor, of Last3d.Thickness.
                If innerBlend <> -1 Then
                    Dim count As Integer = mainOBJ.Vertices.Count
                    For id As Integer = 0 To count
                        Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                        Dim originalVertex As SubDVertex = originalSubD.Vertices.Find(id)
                        If vertex IsNot Nothing And originalVertex IsNot Nothing Then
                            Dim pt As Point3d = vertex.ControlNetPoint
                            Dim originalPt As Point3d = originalVertex.ControlNetPoint
                            Dim dist As Double
                            Dim thickness As Double
                            If Last3d.IsOpenPipe Then
                                Last3d.OpenPipeBrep.Faces(0).ClosestPoint(pt, faceU, faceV)
                                Dim facePt As Point3d = Last3d.OpenPipeBrep.Faces(0).PointAt(faceU, faceV)
                                dist = facePt.DistanceTo(pt)
                                thickness = Last3d.Thickness
                            Else
                                Last3d.ClosedBrep.Faces(0).ClosestPoint(pt, faceU, faceV)
                                Dim facePt As Point3d = Last3d.ClosedBrep.Faces(0).PointAt(faceU, faceV)
                                dist = facePt.DistanceTo(pt)
                                thickness = Last3d.Thickness + Last3d.FlangeThickness
                            End If
                            ' Below innerDist a vertex goes fully back to its original position.
                            ' Between innerDist and outerLimit it moves back by a factor that
                            ' falls linearly across that band, and beyond outerLimit it stays put.
                            Dim outerLimit As Double = innerBlend / IntTable.GetDouble(0) * Last3d.Thickness
                            Dim innerDist As Double = innerLimit / IntTable.GetDouble(0) * Last3d.Thickness
                            If dist < innerDist Then
                                mainOBJ.Vertices.Find(id).SetControlNetPoint(originalPt, True)
                            Else
                                If dist < outerLimit Then
                                    Dim back As Vector3d = originalPt - pt
                                    back = (IntTable.GetDouble(21) - (dist - innerDist) / (outerLimit - innerDist)) * back
                                    Dim blendPt As Point3d = pt + back
                                    mainOBJ.Vertices.Find(id).SetControlNetPoint(blendPt, True)
                                End If
                            End If
                        End If
                    Next
                End If

                ' Edge distance is taken from the original point, so the blended band follows the
                ' undeformed form rather than the pulled one.
                If edgeBlend <> -1 Then
                    Dim count As Integer = mainOBJ.Vertices.Count
                    For id As Integer = 0 To count
                        Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                        Dim originalVertex As SubDVertex = originalSubD.Vertices.Find(id)
                        If vertex IsNot Nothing And originalVertex IsNot Nothing Then
                            Dim pt As Point3d = vertex.ControlNetPoint
                            Dim originalPt As Point3d = originalVertex.ControlNetPoint
                            ' For an open pipe, the nearer of the edge curve and the open edge
                            ' curve sets the distance.
                            Last3d.EdgeCurve.ClosestPoint(originalPt, edgeParam)
                            Dim edgePt As Point3d = Last3d.EdgeCurve.PointAt(edgeParam)
                            Dim dist As Double = edgePt.DistanceTo(originalPt)
                            If Last3d.IsOpenPipe Then
                                Last3d.OpenEdgeCurve.ClosestPoint(originalPt, edgeParam)
                                Dim openEdgePt As Point3d = Last3d.OpenEdgeCurve.PointAt(edgeParam)
                                Dim openDist As Double = openEdgePt.DistanceTo(originalPt)
                                If openDist < dist Then dist = openDist
                            End If
                            Dim limit As Double = edgeBlend / IntTable.GetDouble(0) * Last3d.Length
                            If dist < limit Then
                                Dim back As Vector3d = originalPt - pt
                                back = (IntTable.GetDouble(21) - dist / limit) * back
                                Dim blendPt As Point3d = pt + back
                                mainOBJ.Vertices.Find(id).SetControlNetPoint(blendPt, True)
                            End If
                        End If
                    Next
                End If

                ' This blend applies only when Last is not a SubD and an insert exists. The insert
                ' SubD is meshed at density 3 for closest-point queries.
                If insertBlend <> -1 And Not Last3d.IsSubD And Insert3d.Exists Then
                    Dim insertMesh As Mesh = Mesh.CreateFromSubD(Insert3d.SubD, 3)
                    Dim count As Integer = mainOBJ.Vertices.Count
                    For id As Integer = 0 To count
                        Dim vertex As SubDVertex = mainOBJ.Vertices.Find(id)
                        Dim originalVertex As SubDVertex = originalSubD.Vertices.Find(id)
                        If vertex IsNot Nothing And originalVertex IsNot Nothing Then
                            Dim pt As Point3d = vertex.ControlNetPoint
                            Dim originalPt As Point3d = originalVertex.ControlNetPoint
                            Dim insertPt As Point3d = insertMesh.ClosestPoint(originalPt)
                            ' Only original points lying below their nearest insert point are
                            ' blended.
                            If originalPt.Z < insertPt.Z Then
                                Last3d.BaseBrep.Faces(0).ClosestPoint(pt, baseU, baseV)
                                Dim basePt As Point3d = Last3d.BaseBrep.Faces(0).PointAt(baseU, baseV)
                                Dim baseDist As Double = basePt.DistanceTo(originalPt)
                                Dim insertDist As Double = insertPt.DistanceTo(originalPt)
                                Dim totalDist As Double = baseDist + insertDist
                                ' limit is the insertBlend percentage of the sum of base and
                                ' insert distances. Past limit, a vertex goes fully back; within
                                ' it, it moves back by insertDist/limit. Example: insertDist 2 and
                                ' limit 4 move it halfway back, and insertDist 0 leaves it in
                                ' place.
                                Dim limit As Double = insertBlend / IntTable.GetDouble(0) * totalDist
                                If insertDist > limit Then
                                    mainOBJ.Vertices.Find(id).SetControlNetPoint(originalPt, True)
                                Else
                                    Dim back As Vector3d = originalPt - pt
                                    back = (insertDist / limit) * back
                                    Dim blendPt As Point3d = pt + back
                                    mainOBJ.Vertices.Find(id).SetControlNetPoint(blendPt, True)
                                End If
                            End If
                        End If
                    Next
                End If

                ' The cache is refreshed once after all blends, before the object is replaced and
                ' the SubD is stored.
                mainOBJ.UpdateSurfaceMeshCache(False)
                doc.Objects.Delete(mainID, True)
                mainID = doc.Objects.AddSubD(mainOBJ, formAttributes)
                doc.Views.Redraw()
            End If

            ' Store the result
            If SelectMethod = "Form" Then
                ' The edited SubD, a Brep made from it, and its new document id go back into the
                ' same slot the form was read from, so later commands see the vacuum-formed
                ' version.
                If Last3d.IsOpenPipe Then
                    If Last3d.IsSubD Then
                        Last3d.OpenPipeSubD = mainOBJ
                        Last3d.OpenPipeSubDBrep = mainOBJ.ToBrep()
                        Last3d.OpenPipeSubDID = mainID
                    Else
                        Last3d.OpenPipeForm = mainOBJ
                        Last3d.OpenPipeFormBrep = mainOBJ.ToBrep()
                        Last3d.OpenPipeFormID = mainID
                    End If
                Else
                    If Last3d.IsSubD Then
                        Last3d.ClosedSubD = mainOBJ
                        Last3d.ClosedSubDBrep = mainOBJ.ToBrep()
                        Last3d.ClosedSubDID = mainID
                    Else
                        Last3d.ClosedForm = mainOBJ
                        Last3d.ClosedFormBrep = mainOBJ.ToBrep()
                        Last3d.ClosedFormID = mainID
                    End If
                End If
            ElseIf SelectMethod = "Insert" Then
                Insert3d.SubD = mainOBJ
                Insert3d.Brep = mainOBJ.ToBrep()
                Insert3d.SubDID = mainID
            End If

            ' Measure sections
            Dim basePlane As Plane
            Dim sectionPoints As Point3d()
            If settings.VacuumMeasure Then
                sectionPoints = Nothing
                ' Seven sections are cut: six Last planes and a lowered base plane. Only the first
                ' curve of each intersection is kept; a plane that misses the form keeps none, and
                ' its length below is zero.
                Intersection.BrepPlane(mainOBJ.ToBrep(), Last3d.BallGirthLocalPlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve1 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
                sectionPoints = Nothing
                Intersection.BrepPlane(mainOBJ.ToBrep(), Last3d.LongHeelGirthPlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve2 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
                sectionPoints = Nothing
                Intersection.BrepPlane(mainOBJ.ToBrep(), Last3d.ShortHeelGirthPlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve3 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
                sectionPoints = Nothing
                Intersection.BrepPlane(mainOBJ.ToBrep(), Last3d.ArchLocalPlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve4 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
                sectionPoints = Nothing
                Intersection.BrepPlane(mainOBJ.ToBrep(), Last3d.InstepGirthLocalPlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve5 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
                sectionPoints = Nothing
                Intersection.BrepPlane(mainOBJ.ToBrep(), Last3d.WaistGirthLocalPlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve6 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
                ' The seventh plane is the Last's base plane lowered along world Z by a table
                ' distance, keeping its normal.
                basePlane = New Plane(New Point3d(Last3d.BasePlane.Origin.X, Last3d.BasePlane.Origin.Y, Last3d.BasePlane.Origin.Z - IntTable.GetDouble(14)), Last3d.BasePlane.Normal)
                sectionPoints = Nothing
                Intersection.BrepPlane(mainOBJ.ToBrep(), basePlane, IntTable.GetDouble(16), sectionCurves, sectionPoints)
                Last3d.SectionCurve7 = If(sectionCurves.Length > 0, sectionCurves(0).ToNurbsCurve(), Nothing)
            End If

            Dim panel As BrariRexPanel = BrariRexPlugIn.Instance.m_UserControl
            ' Math.Round to one digit rounds halves to even. Example: 0.25 gives 0.2 and 241.26
            ' gives 241.3.
            panel.txtMeasure1.Text = CStr(Math.Round(Last3d.OverallLastLength, 1))
            panel.txtMeasure2.Text = CStr(Math.Round(Last3d.ArchLength, 1))
            panel.txtMeasure3.Text = CStr(Math.Round(Last3d.BallWidth, 1))
            panel.txtMeasure4.Text = CStr(Math.Round(Last3d.HeelWidth, 1))
            panel.txtMeasure5.Text = CStr(Math.Round(Last3d.HeelHeight, 1))
            panel.txtMeasure6.Text = CStr(Math.Round(Last3d.OverallBallWidth, 1))
            panel.txtMeasure7.Text = CStr(Math.Round(Last3d.BallGirth, 1))
            panel.txtMeasure8.Text = CStr(Math.Round(Last3d.HmHf, 1))
            panel.txtMeasure9.Text = CStr(Math.Round(Last3d.InstepGirth, 1))
            panel.txtMeasure10.Text = CStr(Math.Round(Last3d.InstepGirth, 1))
            ' With measuring on, the outline field shows the instep section length when that curve
            ' exists. With measuring off, it shows the length of CLb.
            If settings.VacuumMeasure Then
                If Last3d.SectionCurve5 IsNot Nothing Then panel.txtOutlineLength.Text = CStr(Math.Round(Last3d.SectionCurve5.GetLength(), 1))
            Else
                panel.txtOutlineLength.Text = CStr(Math.Round(Last3d.CLb.GetLength(), 1))
            End If
            panel.txtMeasure11.Text = CStr(Math.Round(Last3d.WaistGirth, 1))
            panel.txtMeasure12.Text = CStr(Math.Round(Last3d.ToeSpring, 1))
            If settings.VacuumMeasure Then
                ' A missing section curve is stored as length 0. The outline field is then
                ' overwritten with section 5's length, so it reads 0 when the instep plane missed
                ' the form.
                Last3d.SectionLength1 = If(Last3d.SectionCurve1 Is Nothing, 0, Last3d.SectionCurve1.GetLength())
                Last3d.SectionLength2 = If(Last3d.SectionCurve2 Is Nothing, 0, Last3d.SectionCurve2.GetLength())
                Last3d.SectionLength3 = If(Last3d.SectionCurve3 Is Nothing, 0, Last3d.SectionCurve3.GetLength())
                Last3d.SectionLength4 = If(Last3d.SectionCurve4 Is Nothing, 0, Last3d.SectionCurve4.GetLength())
                Last3d.SectionLength5 = If(Last3d.SectionCurve5 Is Nothing, 0, Last3d.SectionCurve5.GetLength())
                Last3d.SectionLength6 = If(Last3d.SectionCurve6 Is Nothing, 0, Last3d.SectionCurve6.GetLength())
                Last3d.SectionLength7 = If(Last3d.SectionCurve7 Is Nothing, 0, Last3d.SectionCurve7.GetLength())
                panel.txtSection1.Text = CStr(Math.Round(Last3d.SectionLength1, 1))
                panel.txtSection2.Text = CStr(Math.Round(Last3d.SectionLength2, 1))
                panel.txtSection3.Text = CStr(Math.Round(Last3d.SectionLength3, 1))
                panel.txtSection4.Text = CStr(Math.Round(Last3d.SectionLength4, 1))
                panel.txtOutlineLength.Text = CStr(Math.Round(Last3d.SectionLength5, 1))
                panel.txtSection6.Text = CStr(Math.Round(Last3d.SectionLength6, 1))
                panel.txtSection7.Text = CStr(Math.Round(Last3d.SectionLength7, 1))
            End If

            ' Trim and rebuild the insert
            If SelectMethod = "Insert" And settings.VacuumTrimInsert Then
                ' Properties on the insert attributes are set by name through CallByName, using
                ' names and values from the string table. The SubD is then added temporarily so
                ' that the scripted command can act on it.
                Dim insertAttributes As Object = settings.InsertAttributes
                CallByName(insertAttributes, StringTable.GetString(17432), CallType.Set, StringTable.GetString(17385))
                Dim tempSubDID As Guid = doc.Objects.AddSubD(Insert3d.SubD, CType(insertAttributes, ObjectAttributes))
                RhinoApp.RunScript(StringTable.GetString(16961), True)
                ' The script's output is taken as the most recent object in the document. This
                ' step depends on the script leaving exactly that curve as the newest object.
                Dim resultID As Guid = doc.Objects.MostRecentObject().Id
                Dim resultCurve As Curve = TryCast(doc.Objects.Find(resultID).Geometry, Curve)
                doc.Objects.Delete(resultID, True)
                doc.Objects.Delete(tempSubDID, True)
                CallByName(insertAttributes, StringTable.GetString(16727), CallType.Set, StringTable.GetString(23971))
                resultID = doc.Objects.AddCurve(resultCurve, CType(insertAttributes, ObjectAttributes))
                ' The outline curve is re-added and extruded by a script whose distance is Length
                ' times a table factor, built into the script text. The newest object is taken as
                ' the trim SubD.
                Dim extrudeDistance As Double = Last3d.Length * IntTable.GetDouble(14)
                RhinoApp.RunScript(StringTable.GetString(23564) & extrudeDistance.ToString() & StringTable.GetString(23523), True)
                Dim trimID As Guid = doc.Objects.MostRecentObject().Id
                Insert3d.TrimSubD = TryCast(doc.Objects.Find(trimID).Geometry, SubD)
                doc.Objects.Delete(trimID, True)
                doc.Objects.Delete(resultID, True)
                Dim pieces As Brep()
                ' The trim solid is cut against the Last's SubD Brep (open pipe or closed, by the
                ' form's type). The intersection gives the outline curves, and the split gives the
                ' pieces.
                If Last3d.IsOpenPipe Then
                    sectionPoints = Nothing
                    Intersection.BrepBrep(Insert3d.TrimSubD.ToBrep(), Last3d.OpenPipeSubD.ToBrep(), IntTable.GetDouble(16), trimCurves, sectionPoints)
                    pieces = Insert3d.TrimSubD.ToBrep().Split(Last3d.OpenPipeSubD.ToBrep(), IntTable.GetDouble(16))
                Else
                    sectionPoints = Nothing
                    Intersection.BrepBrep(Insert3d.TrimSubD.ToBrep(), Last3d.ClosedSubD.ToBrep(), IntTable.GetDouble(16), trimCurves, sectionPoints)
                    pieces = Insert3d.TrimSubD.ToBrep().Split(Last3d.ClosedSubD.ToBrep(), IntTable.GetDouble(16))
                End If
                ' A trim solid that does not cross the form leaves no outline and no two pieces, so
                ' the command stops here, with redraw turned back on as at the end.
                If trimCurves.Length = 0 Or pieces.Length < 2 Then
                    doc.Views.RedrawEnabled = True
                    doc.Views.Redraw()
                    Return Result.Failure
                End If
                ' The first intersection curve becomes the new outline, rebuilt to a table number
                ' of control points at degree 3.
                Insert3d.OutlineCurve = trimCurves(0).ToNurbsCurve()
                Insert3d.OutlineCurve = Insert3d.OutlineCurve.Rebuild(IntTable.GetInt(3), 3, False)
                ' Of the first two pieces, the one with the smaller max X becomes the insert Brep.
                Dim firstMaxX As Double = pieces(0).GetBoundingBox(True).Max.X
                If firstMaxX < pieces(1).GetBoundingBox(True).Max.X Then
                    Insert3d.Brep = pieces(0)
                Else
                    Insert3d.Brep = pieces(1)
                End If

                ' The insert Brep is quad-remeshed to the Last's quad count with hard edges
                ' detected, then turned into a SubD that interpolates the mesh vertices, with
                ' creases at double edges and corners at mesh corners.
                Dim remeshParameters As New QuadRemeshParameters()
                remeshParameters.TargetQuadCount = Last3d.QuadCount
                remeshParameters.DetectHardEdges = True
                remeshParameters.GuideCurveInfluence = 0
                Dim remeshed As Mesh
                Dim creationOptions As New SubDCreationOptions()
                creationOptions.InterpolateMeshVertices = True
                creationOptions.InteriorCreaseTest = SubDCreationOptions.InteriorCreaseOption.AtMeshDoubleEdge
                creationOptions.ConvexCornerTest = SubDCreationOptions.ConvexCornerOption.AtMeshCorner
                remeshParameters.TargetQuadCount = Last3d.QuadCount
                remeshed = Mesh.QuadRemeshBrep(Insert3d.Brep, remeshParameters, Nothing)
                Insert3d.SubD = SubD.CreateFromMesh(remeshed, creationOptions)
                ' The vacuum object is removed before the rebuilt insert is added to the document.
                doc.Objects.Delete(mainID, True)
                Insert3d.AddToDocument(doc)
                Insert3d.UpdateView(doc, False)

                ' Keep only the smallest vacuum object
                Dim filter As New ObjectEnumeratorSettings()
                ' All objects with the vacuum name are gathered. When more than one exists, only
                ' the one with the shortest bounding-box diagonal is kept.
                filter.NameFilter = StringTable.GetString(18003)
                Dim vacuumObjects As List(Of RhinoObject) = doc.Objects.GetObjectList(filter).ToList()
                Dim anchorPt As Point3d
                Dim guideCurve As Curve
                If vacuumObjects.Count > 1 Then
                    Dim smallest As RhinoObject = vacuumObjects.OrderBy(Function(obj) obj.Geometry.GetBoundingBox(True).Diagonal.Length).First()
                    Dim deleted As Integer = 0
                    For Each rhinoObj As RhinoObject In vacuumObjects
                        If rhinoObj.Id <> smallest.Id Then
                            If doc.Objects.Delete(rhinoObj, True) Then deleted += 1
                        End If
                    Next
                End If

                ' The anchor point is projected onto the new outline. Three points spread along X
                ' by Length times a table factor around it give a degree-3 guide curve, which is
                ' merged with the outline.
                Insert3d.OutlineCurve.ClosestPoint(Insert3d.AnchorPoint.Location, anchorParam)
                anchorPt = Insert3d.OutlineCurve.PointAt(anchorParam)
                Dim guidePoints(2) As Point3d
                guidePoints(0) = New Point3d(anchorPt.X - Last3d.Length * IntTable.GetDouble(33), anchorPt.Y, anchorPt.Z)
                guidePoints(1) = anchorPt
                guidePoints(2) = New Point3d(anchorPt.X + Last3d.Length * IntTable.GetDouble(33), anchorPt.Y, anchorPt.Z)
                guideCurve = Curve.CreateInterpolatedCurve(guidePoints, 3, CurveKnotStyle.Uniform, Nothing, Nothing)
                Insert3d.GuideCurve = MergeCurves(doc, Insert3d.OutlineCurve, CType(guideCurve, NurbsCurve), True)
            End If

            ' In Form mode, the insert is re-added and layer visibility is set when an insert
            ' exists and the rebuild option is on.
            If SelectMethod = "Form" And Insert3d.Exists And rebuildInsert Then
                Insert3d.AddToDocument(doc)
                SetLayerVisibility(doc, False, False, False, True, True, False, False, False, True, False)
                Insert3d.UpdateView(doc, False)
            End If

            ' Fit the bottom to the new form
            If SelectMethod = "Form" And settings.VacuumFitBottom And Bottom3d.Exists And Bottom3d.AutoFit Then
                ' The Last form, in its current slot, is offset by the bottom thickness, meshed at
                ' a table density, and its first WorldXY outline is extruded in Z and shifted. The
                ' result is a wall surface to snap against.
                Dim offsetSubD As SubD
                If Last3d.IsSubD Then
                    If Last3d.IsOpenPipe Then
                        offsetSubD = Last3d.OpenPipeSubD.Offset(Bottom3d.Thickness, True)
                    Else
                        offsetSubD = Last3d.ClosedSubD.Offset(Bottom3d.Thickness, True)
                    End If
                Else
                    If Last3d.IsOpenPipe Then
                        offsetSubD = Last3d.OpenPipeForm.Offset(Bottom3d.Thickness, True)
                    Else
                        offsetSubD = Last3d.ClosedForm.Offset(Bottom3d.Thickness, True)
                    End If
                End If
                Dim offsetSubDMesh As Mesh = Mesh.CreateFromSubD(offsetSubD, IntTable.GetInt(5))
                Dim outlines As Polyline() = offsetSubDMesh.GetOutlines(Plane.WorldXY)
                Dim wallSurface As Surface = Surface.CreateExtrusion(outlines(0).ToNurbsCurve(), New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(34)))
                wallSurface.Translate(New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(11)))
                Dim bottomAttributes As Object
                Dim bottomCount As Integer = Bottom3d.SubD.Vertices.Count
                ' Bottom vertices are edited through their SubDVertex references. Ids run through
                ' Count inclusive, and ids that Find cannot resolve are skipped.
                For id As Integer = 0 To bottomCount
                    Dim vertex As SubDVertex = Bottom3d.SubD.Vertices.Find(id)
                    If vertex IsNot Nothing Then
                        Dim pt As Point3d = vertex.ControlNetPoint
                        Dim surfacePt As Point3d = vertex.SurfacePoint()
                        Last3d.BottomLine.ClosestPoint(surfacePt, bottomParam)
                        Dim linePt As Point3d = Last3d.BottomLine.PointAt(bottomParam)
                        ' A vertex whose surface point lies above the bottom line's nearest point
                        ' snaps to the offset form mesh.
                        If surfacePt.Z > linePt.Z Then
                            Dim meshPt As Point3d = offsetSubDMesh.ClosestPoint(surfacePt)
                            vertex.SetControlNetPoint(meshPt, True)
                        Else
                            Dim brepPt As Point3d = Bottom3d.Brep.ClosestPoint(surfacePt)
                            Dim dist As Double = brepPt.DistanceTo(surfacePt)
                            Dim tag As SubDVertexTag = vertex.Tag
                            Dim isSharp As Boolean = False
                            If tag = SubDVertexTag.Crease OrElse tag = SubDVertexTag.Corner Then isSharp = True
                            ' Below the bottom line, a vertex snaps to the wall when it is sharp
                            ' (crease or corner) or lies at least a table distance from the bottom
                            ' Brep. Smooth vertices close to the bottom stay put.
                            If Not (dist < IntTable.GetDouble(21) And Not isSharp) Then
                                wallSurface.ClosestPoint(surfacePt, surfU, surfV)
                                Dim wallPt As Point3d = wallSurface.PointAt(surfU, surfV)
                                vertex.SetControlNetPoint(wallPt, True)
                            End If
                        End If
                    End If
                Next
                ' After the cache refresh, the old bottom object is deleted, re-added with
                ' attributes set by name, and its Brep is rebuilt from the edited SubD.
                Bottom3d.SubD.UpdateSurfaceMeshCache(False)
                doc.Objects.Delete(Bottom3d.SubDID, True)
                bottomAttributes = settings.BottomAttributes
                CallByName(bottomAttributes, StringTable.GetString(16727), CallType.Set, StringTable.GetString(28213))
                Bottom3d.SubDID = doc.Objects.AddSubD(Bottom3d.SubD, CType(bottomAttributes, ObjectAttributes))
                Bottom3d.Brep = Bottom3d.SubD.ToBrep()
            End If

            ' Every path past the option loop but the stop of a failed trim reaches this line, so
            ' redraw is always turned back on.
            doc.Views.RedrawEnabled = True
            doc.Views.Redraw()
            Return Result.Success

        End Function
    End Class
End Namespace
