' Builds shoe-tree pieces from the current last. It chooses one of four brep variants and cuts two
' pieces at box planes measured from a toe point. The front piece is reshaped through scripted
' commands and chamfered. Both pieces are then quad-remeshed, offset, and added as meshes. The
' script steps share state through the document's selection, so their order matters: the named
' piece is added, the scripts run, and its geometry is read back by id before it is deleted.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.DocObjects
Namespace BrariRex
<CommandStyle(Style.ScriptRunner)>
Public Class CreateShoeTree
    Inherits Command

    Public Sub New()
        _instance = Me
    End Sub

    Private Shared _instance As CreateShoeTree
    Public Shared ReadOnly Property Instance() As CreateShoeTree
        Get
            Return _instance
        End Get
    End Property

    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(17050)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        Dim lastSelected As RhinoObject = Nothing
        If BrariRexPlugIn.Instance.CheckLicense = 0 Then
            BrariRexPlugIn.Instance.KeyActivate()
            Return Result.Failure
        End If
        ' A nonzero gate result ends the command with Success and builds nothing.
        If BrariRexPlugIn.Instance.CommandGate.Check(StringTable.GetString(16927), False) <> 0 Then
            Return Result.Success
        End If
        BrariRexPlugIn.Instance.SetBusy(False)
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True
        If BrariRexPlugIn.Instance.DocumentSettings.IsLocked Then
            MsgBox(StringTable.GetString(16912), MsgBoxStyle.OkOnly, StringTable.GetString(17013))
            Return Result.Failure
        End If

        Dim shoeLast As Last = BrariRexPlugIn.Instance.Last
        Dim insertData As Insert = BrariRexPlugIn.Instance.Insert
        Dim settings As DocumentSettings = BrariRexPlugIn.Instance.DocumentSettings
        Dim zhitiao As Integer = 1
        If shoeLast.IsLeft Then
            zhitiao = -1
        End If
        ' Each parameter starts from a table default and is then passed to GetParameter under its
        ' string-table key.
        Dim ChaDu As Double = DataTables.GetDouble(1)
        BrariRexPlugIn.GetParameter(StringTable.GetString(16774), False, ChaDu)
        Dim yaHouDu As Double = DataTables.GetDouble(53)
        BrariRexPlugIn.GetParameter(StringTable.GetString(16839), False, yaHouDu)
        Dim ShiHouDu As Double = DataTables.GetDouble(54)
        BrariRexPlugIn.GetParameter(StringTable.GetString(16694), False, ShiHouDu)
        Dim InSoleArchDepth As Double = DataTables.GetDouble(53)
        BrariRexPlugIn.GetParameter(StringTable.GetString(16573), False, InSoleArchDepth)
        Dim HeelThickness As Double = DataTables.GetDouble(55)
        BrariRexPlugIn.GetParameter(StringTable.GetString(24387), False, HeelThickness)
        Dim SlotRadi As Double = DataTables.GetDouble(23)
        BrariRexPlugIn.GetParameter(StringTable.GetString(24251), False, SlotRadi)
        Dim SoleThickness As Double = DataTables.GetDouble(53)
        BrariRexPlugIn.GetParameter(StringTable.GetString(24220), False, SoleThickness)
        ' The default is rounded to one decimal, so a quotient of 3.14 becomes 3.1.
        Dim HeelTopWidth As Double = Math.Round(SoleThickness / DataTables.GetDouble(56), 1)
        BrariRexPlugIn.GetParameter(StringTable.GetString(24277), False, HeelTopWidth)
        Dim ShiShrinkDistance As Double = DataTables.GetDouble(53)
        BrariRexPlugIn.GetParameter(StringTable.GetString(20525), False, ShiShrinkDistance)
        Dim ChaDistance As Double = DataTables.GetDouble(21)
        BrariRexPlugIn.GetParameter(StringTable.GetString(20590), False, ChaDistance)
        Dim HeelShrinkDistance As Double = DataTables.GetDouble(57)
        BrariRexPlugIn.GetParameter(StringTable.GetString(28582), False, HeelShrinkDistance)

        Dim ShoeTypeUpBrep As Brep
        ' The mirrored and flattened flags choose which stored brep to use. It is copied so that
        ' trimming never changes the last's own geometry.
        If Not shoeLast.Mirrored Then
            If Not shoeLast.IsFlattened Then
                ShoeTypeUpBrep = shoeLast.Brep.DuplicateBrep()
            Else
                ShoeTypeUpBrep = shoeLast.FlattenedBrep.DuplicateBrep()
            End If
        Else
            If Not shoeLast.IsFlattened Then
                ShoeTypeUpBrep = shoeLast.MirroredBrep.DuplicateBrep()
            Else
                ShoeTypeUpBrep = shoeLast.MirroredFlattenedBrep.DuplicateBrep()
            End If
        End If

        ' The first intersection of CBL and CenterCurve is used. The toe is moved back along X by
        ' the last's length times ChaDu, divided by a table value, and keeps the same Y and Z.
        Dim pointTool As Point3d = Intersection.CurveCurve(shoeLast.CBL, shoeLast.CenterCurve, DataTables.GetDouble(16), DataTables.GetDouble(16))(0).PointA
        Dim toe As Point3d = New Point3d(pointTool.X - shoeLast.Length * ChaDu / DataTables.GetDouble(0), pointTool.Y, pointTool.Z)
        Dim planeTool As Plane = New Plane(toe, Vector3d.ZAxis)
        Dim boxTool As Box = New Box(planeTool, New Interval(DataTables.GetDouble(11), DataTables.GetDouble(13)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)))
        Dim breptoop As Brep = BrariRexPlugIn.TrimBrep(doc, ShoeTypeUpBrep, boxTool.ToBrep(), False, False)
        Dim atr As New ObjectAttributes
        atr = CType(BrariRexPlugIn.Instance.DocumentSettings.Attributes, ObjectAttributes)
        atr.Name = StringTable.GetString(26084)
        ' The trimmed piece is added under a name so the scripted commands below can act on it,
        ' and its id lets the result be read back afterwards.
        Dim breptooprebi As Guid = doc.Objects.AddBrep(breptoop, atr)
        ' A second box, anchored HeelShrinkDistance behind the toe in X, trims another copy to
        ' make the heel piece. The script and chamfer steps never touch this piece.
        Dim kind As Point3d = New Point3d(toe.X - HeelShrinkDistance, toe.Y, toe.Z)
        Dim Bbox As Plane = New Plane(kind, Vector3d.ZAxis)
        Dim Boxx As Box = New Box(Bbox, New Interval(DataTables.GetDouble(13), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)))
        Dim breptoop2 As Brep = BrariRexPlugIn.TrimBrep(doc, ShoeTypeUpBrep, Boxx.ToBrep(), False, False)

        Dim liftW As Integer = 4
        Dim liftWrk As Integer = 4
        Dim liftTh As Integer = 4
        ' The command text is built from string-table pieces with the three integers placed
        ' between them. Whatever the command leaves selected is tracked, and the last of those
        ' objects is deleted later.
        Dim BooleanParam As String = StringTable.GetString(26062) & CStr(liftW) & StringTable.GetString(25957) & CStr(liftWrk) & StringTable.GetString(32250) & CStr(liftTh) & StringTable.GetString(32054)
        RhinoApp.RunScript(BooleanParam, False)
        Dim rhinoObjectsx As IEnumerable(Of RhinoObject) = doc.Objects.GetSelectedObjects(False, False)
        For Each dlo As RhinoObject In rhinoObjectsx
            lastSelected = dlo
        Next

        ' Selected objects are read with grips included. Each grip within a table margin of the
        ' piece's minimum X and above the computed height hport is moved down by
        ' ShiShrinkDistance.
        RhinoApp.RunScript(StringTable.GetString(31868), False)
        Dim rhinoObjectsS As IEnumerable(Of RhinoObject) = doc.Objects.GetSelectedObjects(False, True)
        For Each objj As RhinoObject In rhinoObjectsS
            Dim gripObject As GripObject = TryCast(objj, GripObject)
            Dim liftTheCurve As Point3d = New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))
            Dim shut As Integer = 0
            Dim Hint As Double = breptoop.GetBoundingBox(True).Min.X
            Dim minZ As Double = breptoop.GetBoundingBox(True).Min.Z
            Dim hport As Double = (minZ + breptoop.GetBoundingBox(True).Center.Z) / DataTables.GetDouble(1)
            Dim isFront As Boolean = gripObject.CurrentLocation.X < Hint + DataTables.GetDouble(14)
            If isFront And gripObject.CurrentLocation.Z > hport Then
                gripObject.Move(gripObject.CurrentLocation + New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), -ShiShrinkDistance))
            End If
        Next

        ' The named piece is selected for the third script, and its geometry is read again from
        ' the same id because the script has changed it.
        Dim idd As RhinoObject = doc.Objects.FindId(breptooprebi)
        doc.Objects.Select(idd.Id, True)
        RhinoApp.RunScript(StringTable.GetString(30286), False)
        idd = doc.Objects.FindId(breptooprebi)
        breptoop = TryCast(idd.Geometry, Brep)
        doc.Objects.Delete(lastSelected, True)
        doc.Objects.Delete(breptooprebi, True)
        doc.Views.Redraw()

        ' This collects the indices of edges whose bounding-box centre lies before toe.X plus a
        ' margin in X.
        Dim valuesList As List(Of Integer) = New List(Of Integer)()
        Dim lastEdge As Integer = breptoop.Edges.Count - 1
        For i As Integer = 0 To lastEdge
            Dim edgeBox As BoundingBox = breptoop.Edges(i).GetBoundingBox(True)
            If edgeBox.Center.X < toe.X + DataTables.GetDouble(14) Then
                valuesList.Add(i)
            End If
        Next
        Dim a1 As Integer
        Dim a2 As Integer
        ' Only the first two collected edges are used, and a1 is the higher one. For example, if
        ' the centre Z of edge 3 is 10 and that of edge 7 is 4, then a1 is 3 and a2 is 7.
        Dim firstZ As Double = breptoop.Edges(valuesList(0)).GetBoundingBox(True).Center.Z
        If firstZ > breptoop.Edges(valuesList(1)).GetBoundingBox(True).Center.Z Then
            a1 = valuesList(0)
            a2 = valuesList(1)
        Else
            a1 = valuesList(1)
            a2 = valuesList(0)
        End If

        ' Both edges get a chamfer of the same table distance on each side, and the first
        ' resulting brep is kept.
        Dim breptoop2pp As Brep = Brep.CreateFilletEdges(breptoop, New Integer() {a1, a2}, New Double() {DataTables.GetDouble(58), DataTables.GetDouble(58)}, New Double() {DataTables.GetDouble(58), DataTables.GetDouble(58)}, BlendType.Chamfer, RailType.RollingBall, DataTables.GetDouble(16))(0)

        Dim kiind As Point3d = New Point3d(toe.X + DataTables.GetDouble(21), toe.Y, toe.Z)
        Dim Bboxx As Plane = New Plane(kiind, Vector3d.ZAxis)
        Dim Boxxx As Box = New Box(Bboxx, New Interval(DataTables.GetDouble(11), DataTables.GetDouble(13)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)))
        Dim breptoop2pp2 As Brep = BrariRexPlugIn.TrimBrep(doc, breptoop2pp, Boxxx.ToBrep(), False, False)
        doc.Objects.Delete(breptooprebi, True)
        ' Remeshing uses a fixed target edge length with adaptive quad count turned off, and the
        ' same settings are used for both pieces.
        Dim param As QuadRemeshParameters = New QuadRemeshParameters()
        param.TargetEdgeLength = DataTables.GetDouble(21)
        param.AdaptiveQuadCount = False

        Dim quadMesh As Mesh = Mesh.QuadRemeshBrep(breptoop2pp2, param)
        ' The mesh is offset by ChaDistance. If the offset's centre X is greater than the source
        ' mesh's, it is offset again with the sign flipped.
        Dim heightyy As Mesh = quadMesh.Offset(ChaDistance)
        Dim offsetX As Double = heightyy.GetBoundingBox(True).Center.X
        If offsetX > quadMesh.GetBoundingBox(True).Center.X Then
            heightyy = quadMesh.Offset(-ChaDistance)
        End If

        doc.Objects.AddMesh(heightyy, atr)

        ' The heel piece is remeshed, offset the same way, and added with the same named
        ' attributes.
        Dim quadMesh2 As Mesh = Mesh.QuadRemeshBrep(breptoop2, param)
        Dim heightyy2 As Mesh = quadMesh2.Offset(ChaDistance)
        Dim offsetX2 As Double = heightyy2.GetBoundingBox(True).Center.X
        If offsetX2 > quadMesh2.GetBoundingBox(True).Center.X Then
            heightyy2 = quadMesh2.Offset(-ChaDistance)
        End If

        doc.Objects.AddMesh(heightyy2, atr)
        Return Result.Success
    End Function

End Class


End Namespace
