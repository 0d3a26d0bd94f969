' Lets the user move the points of a 27-point cage, one at a time, with a live preview.
' StartInteractiveCageEdit copies the cage mesh and the points into module-level fields. It adds
' one point object per cage point and turns on a display conduit that draws the cage lines. It
' then runs a pick-and-drag loop and cleans up when the loop ends. After each accepted move, the
' point array, the matching document point, the mesh vertex at the same index (when it exists) and
' ExecuteCustomMorphRoutine are all updated, in that order. All state lives in shared module
' fields, so only one edit session can be active at a time.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.Display
Imports Rhino.Commands
Imports System.Drawing

Public Module InteractiveCageModule

    ' ---- YEREL ÖNBELLEK DEĞİŞKENLERİ ----
    Private QuadrilateralEdges As List(Of Guid) = New List(Of Guid)()
    Private CurrentCageMesh As Mesh = Nothing
    Private CurrentTargetGeometryId As Guid = Guid.Empty
    Private CurrentInitial27Points() As Point3d = Nothing
    ''' <summary>
    ''' The conduit is kept across sessions and is only switched on and off; its CagePoints is
    ''' pointed at CurrentInitial27Points.
    ''' </summary>
    Private GeometryPreviewConduit As CageDisplayConduit = New CageDisplayConduit()

    ' ====================================================================================
    ' ANA BAŞLATICI: Kafes noktalarını oluşturur ve etkileşimli düzenlemeyi başlatır.
    ' ====================================================================================
    Public Function StartInteractiveCageEdit(ByVal doc As RhinoDoc, ByVal cageMesh As Mesh, ByVal targetGeometryId As Guid, ByVal initial27Points() As Point3d) As Boolean
        ' Without a mesh or points there is nothing to edit, so no objects are added and the
        ' conduit stays off.
        If cageMesh Is Nothing OrElse initial27Points Is Nothing Then Return False

        ' Copies the mesh and clones the array, so moving points never changes the caller's mesh
        ' or array; Point3d is a structure, so the clone copies the coordinates.
        CurrentCageMesh = cageMesh.DuplicateMesh()
        CurrentTargetGeometryId = targetGeometryId
        CurrentInitial27Points = CType(initial27Points.Clone(), Point3d())
        ' Drops ids left from any earlier session before new ones are added.
        QuadrilateralEdges.Clear()

        GeometryPreviewConduit.CagePoints = CurrentInitial27Points
        GeometryPreviewConduit.Enabled = True

        Dim attributes As ObjectAttributes = New ObjectAttributes()
        attributes.Name = "ControlCage"
        attributes.ColorSource = ObjectColorSource.ColorFromObject
        ' Every cage point object gets the color returned by asz.wik().
        attributes.ObjectColor = asz.wik()

        ' Ids are added in point order, which keeps index i of QuadrilateralEdges matched to point
        ' i.
        For i As Integer = 0 To CurrentInitial27Points.Length - 1
            Dim pointId As Guid = doc.Objects.AddPoint(CurrentInitial27Points(i), attributes)
            QuadrilateralEdges.Add(pointId)
        Next

        doc.Views.Redraw()
        ' Blocks until the user ends the loop; cleanup runs afterwards on every path, and True is
        ' returned even when the user cancels.
        RunCagePointEditLoop(doc)
        StopInteractiveCageEdit(doc)
        Return True
    End Function

    ''' <summary>
    ''' Repeats pick-then-drag until a pick does not succeed, and commits each accepted move to the
    ''' array, the document and the mesh.
    ''' </summary>
    Private Sub RunCagePointEditLoop(ByVal doc As RhinoDoc)
        Dim continueEditing As Boolean = True

        Do While continueEditing
            Dim pointPicker As GetObject = New GetObject()
            pointPicker.SetCommandPrompt(StringTable.sus(57724))
            pointPicker.GeometryFilter = ObjectType.Point
            ' Preselected objects are not accepted, so each pass asks for a fresh pick.
            pointPicker.EnablePreSelect(False, True)
            pointPicker.Get()

            ' Escape or any other non-success result ends the whole session, not just this pick.
            If pointPicker.CommandResult() <> Result.Success Then
                continueEditing = False
                Return
            End If

            Dim pointRef As ObjRef = pointPicker.Object(0)
            Dim pointId As Guid = pointRef.ObjectId
            Dim pointIndex As Integer = QuadrilateralEdges.IndexOf(pointId)

            ' A point that is not a cage point, such as any other point object in the document,
            ' gives IndexOf -1 and leads to a message and a new prompt.
            If pointIndex = -1 Then
                RhinoApp.WriteLine(StringTable.sus(57565))
                Continue Do
            End If

            ' The position before the drag is kept as the drag's base point and as the value to
            ' restore on cancel.
            Dim pointValue As Point3d = CurrentInitial27Points(pointIndex)
            Dim transformTool As CageTransformTool = New CageTransformTool(pointValue)
            transformTool.SetCommandPrompt(StringTable.sus(57363))
            ' During the drag, the handler writes the preview position straight into the shared
            ' array so that the conduit redraws the cage live.
            AddHandler transformTool.DynamicDraw,
                Sub(sender As Object, args As GetPointDrawEventArgs)
                    Dim previewTransform As Transform = transformTool.CalculateTransform(args.Viewport, args.CurrentPoint)
                    Dim previewPoint As Point3d = pointValue
                    previewPoint.Transform(previewTransform)
                    CurrentInitial27Points(pointIndex) = previewPoint
                    GeometryPreviewConduit.CagePoints = CurrentInitial27Points
                End Sub
            transformTool.GetXform()

            ' On cancel, the preview value already written into the array is undone and the point
            ' object is put back at its old position.
            If transformTool.CommandResult() <> Result.Success Then
                CurrentInitial27Points(pointIndex) = pointValue
                GeometryPreviewConduit.CagePoints = CurrentInitial27Points
                doc.Objects.Replace(pointId, pointValue)
                doc.Views.Redraw()
                Continue Do
            End If

            Dim finalTransform As Transform = transformTool.Transform
            Dim movedPoint As Point3d = pointValue
            ' Applies the final translation to the original position, not to the last preview
            ' value.
            movedPoint.Transform(finalTransform)
            CurrentInitial27Points(pointIndex) = movedPoint
            GeometryPreviewConduit.CagePoints = CurrentInitial27Points
            doc.Objects.Replace(pointId, movedPoint)

            ' The mesh can have fewer vertices than there are cage points. For example, with an
            ' 8-vertex mesh, moving point 20 changes only the array and the point object.
            If CurrentCageMesh IsNot Nothing AndAlso pointIndex < CurrentCageMesh.Vertices.Count Then
                ' Mesh vertices are single precision, so the coordinates are narrowed with CSng.
                CurrentCageMesh.Vertices.SetVertex(pointIndex, CSng(movedPoint.X), CSng(movedPoint.Y), CSng(movedPoint.Z))
            End If

            ' Called with the updated mesh and points after every accepted move.
            ExecuteCustomMorphRoutine(CurrentTargetGeometryId, CurrentCageMesh, CurrentInitial27Points)
            doc.Views.Redraw()
        Loop
    End Sub

    ' ====================================================================================
    ' DURDURUCU: Konduiti kapatır ve kafes noktalarını temizler.
    ' ====================================================================================
    Public Sub StopInteractiveCageEdit(doc As RhinoDoc)
        ' Turning the conduit off first stops the cage lines from being drawn at the final redraw.
        GeometryPreviewConduit.Enabled = False

        ' --- KAFES OBJELERİNİ TEMİZLE ---
        For Each pointId As Guid In QuadrilateralEdges
            ' Deletes every point object added by StartInteractiveCageEdit, using the stored ids.
            doc.Objects.Delete(pointId, True)
        Next

        QuadrilateralEdges.Clear()
        doc.Views.Redraw()
    End Sub

    ''' <summary>
    ''' Gets the active document and the target object by id, and returns early when either one
    ''' cannot be found.
    ''' </summary>
    Public Sub ExecuteCustomMorphRoutine(ByVal targetId As Guid, ByVal updatedCageMesh As Mesh, ByVal updatedPoints() As Point3d)
        Dim doc As RhinoDoc = RhinoDoc.ActiveDoc
        If doc Is Nothing Then Return

        Dim targetObject As RhinoObject = doc.Objects.FindId(targetId)
        If targetObject Is Nothing Then Return
    End Sub

    ''' <summary>
    ''' A drag tool whose transform is a pure translation that carries the base point to the cursor.
    ''' </summary>
    Friend Class CageTransformTool
        Inherits GetTransform

        Private ReadOnly _basePoint As Point3d

        Public Sub New(ByVal basePoint As Point3d)
            _basePoint = basePoint
            SetBasePoint(basePoint, True)
        End Sub

        ''' <summary>
        ''' Viewport and orientation are ignored. For example, base (1,2,3) with the cursor at
        ''' (4,2,5) gives a translation by (3,0,2).
        ''' </summary>
        Public Overrides Function CalculateTransform(ByVal viewport As RhinoViewport, ByVal point As Point3d) As Transform
            Dim result As Transform = Transform.Translation(point - _basePoint)
            Return result
        End Function
    End Class

    Friend Class CageDisplayConduit
        Inherits DisplayConduit

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Set to the module's array by reference, so writes into that array show up at the next
        ''' redraw.
        ''' </summary>
        Public Property CagePoints As Point3d()

        ''' <summary>
        ''' Adds each cage point to the scene bounds so that lines reaching outside the existing
        ''' objects are not clipped.
        ''' </summary>
        Protected Overrides Sub CalculateBoundingBox(ByVal e As CalculateBoundingBoxEventArgs)
            MyBase.CalculateBoundingBox(e)

            If CagePoints IsNot Nothing AndAlso CagePoints.Length > 0 Then
                For Each cagePoint As Point3d In CagePoints
                    e.IncludeBoundingBox(New BoundingBox(cagePoint, cagePoint))
                Next
            End If
        End Sub

        Protected Overrides Sub PreDrawObjects(ByVal e As DrawEventArgs)
            MyBase.PreDrawObjects(e)
            ' The drawing uses indices 0 to 26, so an array with fewer than 27 points draws
            ' nothing.
            If CagePoints Is Nothing OrElse CagePoints.Length < 27 Then Return

            ' Depth testing is pushed here and popped after drawing, so other drawing keeps the
            ' earlier depth state.
            e.Display.PushDepthTesting(True)

            Dim pt0 As Point3d = CagePoints(0)
            Dim pt1 As Point3d = CagePoints(1)
            Dim pt2 As Point3d = CagePoints(2)
            Dim pt3 As Point3d = CagePoints(3)
            Dim pt4 As Point3d = CagePoints(4)
            Dim pt5 As Point3d = CagePoints(5)
            Dim pt6 As Point3d = CagePoints(6)
            Dim pt7 As Point3d = CagePoints(7)
            Dim pt8 As Point3d = CagePoints(8)
            Dim pt9 As Point3d = CagePoints(9)
            Dim pt10 As Point3d = CagePoints(10)
            Dim pt11 As Point3d = CagePoints(11)
            Dim pt12 As Point3d = CagePoints(12)
            Dim pt13 As Point3d = CagePoints(13)
            Dim pt14 As Point3d = CagePoints(14)
            Dim pt15 As Point3d = CagePoints(15)
            Dim pt16 As Point3d = CagePoints(16)
            Dim pt17 As Point3d = CagePoints(17)
            Dim pt18 As Point3d = CagePoints(18)
            Dim pt19 As Point3d = CagePoints(19)
            Dim pt20 As Point3d = CagePoints(20)
            Dim pt21 As Point3d = CagePoints(21)
            Dim pt22 As Point3d = CagePoints(22)
            Dim pt23 As Point3d = CagePoints(23)
            Dim pt24 As Point3d = CagePoints(24)
            Dim pt25 As Point3d = CagePoints(25)
            Dim pt26 As Point3d = CagePoints(26)

            ' These are 55 fixed segments. Points 0–3 and 4–7 form a two-by-four grid, as do 8–15,
            ' and the two grids are joined index by index; the remaining lines link points 16–26
            ' to each other and to that grid.
            Dim cageLines As List(Of Line) = New List(Of Line)()
            cageLines.Add(New Line(pt0, pt1))
            cageLines.Add(New Line(pt1, pt2))
            cageLines.Add(New Line(pt2, pt3))
            cageLines.Add(New Line(pt4, pt5))
            cageLines.Add(New Line(pt5, pt6))
            cageLines.Add(New Line(pt6, pt7))
            cageLines.Add(New Line(pt0, pt4))
            cageLines.Add(New Line(pt1, pt5))
            cageLines.Add(New Line(pt2, pt6))
            cageLines.Add(New Line(pt3, pt7))
            cageLines.Add(New Line(pt8, pt9))
            cageLines.Add(New Line(pt9, pt10))
            cageLines.Add(New Line(pt10, pt11))
            cageLines.Add(New Line(pt12, pt13))
            cageLines.Add(New Line(pt13, pt14))
            cageLines.Add(New Line(pt14, pt15))
            cageLines.Add(New Line(pt8, pt12))
            cageLines.Add(New Line(pt9, pt13))
            cageLines.Add(New Line(pt10, pt14))
            cageLines.Add(New Line(pt11, pt15))
            cageLines.Add(New Line(pt0, pt8))
            cageLines.Add(New Line(pt1, pt9))
            cageLines.Add(New Line(pt2, pt10))
            cageLines.Add(New Line(pt3, pt11))
            cageLines.Add(New Line(pt4, pt12))
            cageLines.Add(New Line(pt5, pt13))
            cageLines.Add(New Line(pt6, pt14))
            cageLines.Add(New Line(pt7, pt15))
            cageLines.Add(New Line(pt10, pt19))
            cageLines.Add(New Line(pt14, pt22))
            cageLines.Add(New Line(pt11, pt16))
            cageLines.Add(New Line(pt15, pt16))
            cageLines.Add(New Line(pt19, pt16))
            cageLines.Add(New Line(pt22, pt16))
            cageLines.Add(New Line(pt17, pt18))
            cageLines.Add(New Line(pt18, pt19))
            cageLines.Add(New Line(pt20, pt21))
            cageLines.Add(New Line(pt21, pt22))
            cageLines.Add(New Line(pt17, pt20))
            cageLines.Add(New Line(pt18, pt21))
            cageLines.Add(New Line(pt19, pt22))
            cageLines.Add(New Line(pt8, pt17))
            cageLines.Add(New Line(pt9, pt18))
            cageLines.Add(New Line(pt20, pt12))
            cageLines.Add(New Line(pt21, pt13))
            cageLines.Add(New Line(pt18, pt24))
            cageLines.Add(New Line(pt21, pt26))
            cageLines.Add(New Line(pt19, pt24))
            cageLines.Add(New Line(pt22, pt26))
            cageLines.Add(New Line(pt23, pt24))
            cageLines.Add(New Line(pt25, pt26))
            cageLines.Add(New Line(pt23, pt25))
            cageLines.Add(New Line(pt24, pt26))
            cageLines.Add(New Line(pt17, pt23))
            cageLines.Add(New Line(pt20, pt25))

            ' Every cage line is drawn one pixel wide in the color from oyh.aysf().
            Dim lineColor As Color = oyh.aysf()
            For Each cageLine As Line In cageLines
                e.Display.DrawLine(cageLine.From, cageLine.To, lineColor, 1)
            Next

            e.Display.PopDepthTesting()
        End Sub
    End Class

End Module
