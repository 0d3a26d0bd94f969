' Three Rhino commands work on the plug-in's shared Last, Bottom, Insert and DocSettings objects,
' all reached through BrariRexPlugIn.Instance. Each RunCommand first checks the licence, clears
' the active mode, locks the command panel and stops if the document is closing. FlattenSole and
' FlattenBottomSides each add temporary geometry, run a script, take the document's newest object
' as the script's result, delete the temporaries and add flattened geometry to the XY plane.
' GazeAtLast sets the camera from typed direction values, optionally builds a mesh of the last and
' then steps through several viewport setups, calling Zooming for each to add the chosen objects.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Input

Namespace BrariRex

    ''' <summary>
    ''' Rhino identifies the command by this GUID, so changing it registers a different command.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("67a3a023-5d12-4c41-821f-74bc3eb2af4f")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class FlattenSole
        Inherits Command

        ''' <summary>
        ''' Set by the constructor, so Instance returns the most recently constructed FlattenSole,
        ''' or Nothing before one exists.
        ''' </summary>
        Private Shared _instance As FlattenSole

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance As FlattenSole
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "FlattenSole"
            End Get
        End Property

        ''' <summary>
        ''' Adds the Bottom's sole brep, lets a script produce a new object from it, keeps that
        ''' object's geometry, removes both document objects and adds the result projected flat onto
        ''' world XY.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            Dim soleAttributes As ObjectAttributes
            Dim bottomId As Guid
            Dim projectedId As Guid
            Dim sole As Brep
            Dim projection As Transform
            Dim closing As Boolean
            Dim notFlat As Boolean

            If BrariRexPlugIn.Instance.IsLicensed = False Then
                BrariRexPlugIn.Instance.ShowLicenseMessage()
                Return Result.Failure
            End If

            ' This exit runs before SetActiveMode and CommandLock, so in this mode with an empty
            ' last nothing is changed and Success is reported.
            If BrariRexPlugIn.Instance.CurrentMode = StringTable.GetString(2399) And BrariRexPlugIn.Instance.Last.HasGeometry = False Then
                Return Result.Success
            End If

            BrariRexPlugIn.Instance.SetActiveMode(False)

            BrariRexPlugIn.Instance.m_UserControl.CommandPanel.CommandLock(True)

            closing = BrariRexPlugIn.Instance.DocSettings.CloseDocument

            If closing Then
                MsgBox(StringTable.GetString(2226), MsgBoxStyle.OkOnly, Nothing)
                Return Result.Failure
            End If

            soleAttributes = New ObjectAttributes()

            soleAttributes.Name = StringTable.GetString(1748)

            ' The sole is added under a name from the string table, so it exists in the document
            ' while the script runs; its id is kept for the deletion below.
            bottomId = doc.Objects.AddBrep(BrariRexPlugIn.Instance.Bottom.SoleBrep, soleAttributes)

            RhinoApp.RunScript(StringTable.GetString(1860), False)

            ' The script is expected to leave its result as the newest object in the document;
            ' anything added after it would be picked instead.
            projectedId = doc.Objects.MostRecentObject().Id

            ' The geometry is read before the object is deleted; TryCast gives Nothing if the
            ' newest object is not a Brep.
            sole = TryCast(doc.Objects.FindId(projectedId).Geometry, Brep)

            doc.Objects.Delete(projectedId, True)

            doc.Objects.Delete(bottomId, True)

            ' Planar projection onto world XY sets every Z to zero, e.g. the point (3, 4, 7)
            ' becomes (3, 4, 0).
            projection = Transform.PlanarProjection(Plane.WorldXY)

            sole.Transform(projection)

            notFlat = BrariRexPlugIn.Instance.Last.IsFlat = False

            ' Both branches apply the same world-XY projection, and projecting an already flat
            ' brep changes nothing, e.g. (3, 4, 0) stays (3, 4, 0).
            If notFlat Then
                projection = Transform.PlanarProjection(Plane.WorldXY)
                sole.Transform(projection)
            Else
                projection = Transform.PlanarProjection(Plane.WorldXY)
                sole.Transform(projection)
            End If

            ' Added with default attributes, unlike the named temporary sole.
            doc.Objects.AddBrep(sole)

            doc.Views.RedrawEnabled = True

            doc.Views.Redraw()

            Return Result.Success

        End Function

    End Class

    <System.Runtime.InteropServices.Guid("d5904342-361d-4bbc-835a-96d5d939402c")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class FlattenBottomSides
        Inherits Command

        Private Shared _instance As FlattenBottomSides

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance As FlattenBottomSides
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "FlattenBottomSides"
            End Get
        End Property

        ''' <summary>
        ''' Quad-remeshes the Bottom's side brep, runs a script that uses the Bottom's offset
        ''' distance, and adds the outlines of the resulting mesh on world XY as polylines.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            Dim lastObject As Last

            Dim bottomObject As Bottom

            Dim remeshParameters As QuadRemeshParameters

            Dim sideMesh As Mesh

            Dim meshAttributes As ObjectAttributes

            Dim sideMeshId As Guid

            Dim resultId As Guid

            Dim resultMesh As Mesh

            Dim closing As Boolean

            Dim outlines() As Polyline

            If BrariRexPlugIn.Instance.IsLicensed = False Then
                BrariRexPlugIn.Instance.ShowLicenseMessage()
                Return Result.Failure
            End If

            BrariRexPlugIn.Instance.SetActiveMode(False)

            BrariRexPlugIn.Instance.m_UserControl.CommandPanel.CommandLock(True)

            closing = BrariRexPlugIn.Instance.DocSettings.CloseDocument

            If closing Then
                MsgBox(StringTable.GetString(1503), MsgBoxStyle.OkOnly, StringTable.GetString(1286))
                Return Result.Failure
            End If

            lastObject = BrariRexPlugIn.Instance.Last

            bottomObject = BrariRexPlugIn.Instance.Bottom

            ' Redraw stays off while temporary objects come and go; it is turned back on just
            ' before the command returns.
            doc.Views.RedrawEnabled = False

            remeshParameters = New QuadRemeshParameters()

            ' With AdaptiveQuadCount off, the remesher keeps close to the Last's target quad count
            ' rather than adding quads in curved areas.
            remeshParameters.TargetQuadCount = lastObject.QuadCount

            remeshParameters.AdaptiveSize = IntTable.GetDouble(64)

            remeshParameters.AdaptiveQuadCount = False

            sideMesh = Mesh.QuadRemeshBrep(bottomObject.SideBrep, remeshParameters)

            ' The id of this added side brep is not kept, so it stays in the document after the
            ' command ends.
            doc.Objects.AddBrep(bottomObject.SideBrep)

            meshAttributes = New ObjectAttributes()

            meshAttributes.Name = StringTable.GetString(1388)

            ' The mesh is named so it exists for the script, and its id is kept so it can be
            ' deleted once the script has run.
            sideMeshId = doc.Objects.AddMesh(sideMesh, meshAttributes)

            ' The offset distance is spliced as text between the two script parts. ToString formats the
            ' Double with the invariant culture.
            RhinoApp.RunScript(StringTable.GetString(1395) & bottomObject.OffsetDistance.ToString(System.Globalization.CultureInfo.InvariantCulture) & StringTable.GetString(1262), False)

            ' As in FlattenSole, the script's result is taken to be the newest object; TryCast
            ' gives Nothing if it is not a Mesh.
            resultId = doc.Objects.MostRecentObject().Id

            resultMesh = TryCast(doc.Objects.FindId(resultId).Geometry, Mesh)

            doc.Objects.Delete(sideMeshId, True)

            doc.Objects.Delete(resultId, True)

            ' GetOutlines projects the mesh onto the world XY plane and returns its outline
            ' polylines; each one becomes a separate document object.
            outlines = resultMesh.GetOutlines(Plane.WorldXY)

            For Each outline As Polyline In outlines
                doc.Objects.AddPolyline(outline)
            Next

            doc.Views.RedrawEnabled = True

            doc.Views.Redraw()

            Return Result.Success

        End Function

    End Class

    <System.Runtime.InteropServices.Guid("05a60176-7eef-4d3c-8d24-13f67020b3c6")>
    <CommandStyle(Style.ScriptRunner)>
    Public Class GazeAtLast
        Inherits Command

        Private Shared _instance As GazeAtLast

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance As GazeAtLast
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "GazeAtLast"
            End Get
        End Property

        ''' <summary>
        ''' Asks for a camera direction, then optionally builds a last mesh and runs a fixed
        ''' sequence of viewport setups, each followed by Zooming and scripts.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            Dim blMesh As Mesh = Nothing

            If BrariRexPlugIn.Instance.IsLicensed = False Then
                BrariRexPlugIn.Instance.ShowLicenseMessage()
                Return Result.Failure
            End If

            BrariRexPlugIn.Instance.SetActiveMode(False)

            BrariRexPlugIn.Instance.m_UserControl.CommandPanel.CommandLock(True)

            If BrariRexPlugIn.Instance.DocSettings.CloseDocument Then
                MsgBox(StringTable.GetString(2061), MsgBoxStyle.OkOnly, StringTable.GetString(2137))
                Return Result.Failure
            End If

            ' These three calls run before the Last, Bottom and Insert objects are read into
            ' locals.
            BrariRexPlugIn.Instance.ToggledBottom()
            BrariRexPlugIn.Instance.ToggledTrees(doc)
            BrariRexPlugIn.Instance.ToggledMeshes()

            Dim lastObject As Last = BrariRexPlugIn.Instance.Last

            Dim bottomObject As Bottom = BrariRexPlugIn.Instance.Bottom

            Dim insertObject As Insert = BrariRexPlugIn.Instance.Insert

            Dim docSetup As DocumentSettings = BrariRexPlugIn.Instance.DocSettings

            ' Each value serves as the default for its prompt and receives what the user types;
            ' the three together form the camera direction, e.g. entering 0, 0 and -1 looks
            ' straight down the Z axis.
            Dim directionX As Integer = -1

            Dim directionY As Integer = 4

            Dim directionZ As Integer = IntTable.GetInt(60)

            RhinoGet.GetInteger(StringTable.GetString(12283), False, directionX)

            RhinoGet.GetInteger(StringTable.GetString(12251), False, directionY)

            RhinoGet.GetInteger(StringTable.GetString(12072), False, directionZ)

            doc.Views.ActiveView.ActiveViewport.SetCameraDirection(New Vector3d(directionX, directionY, directionZ), True)

            doc.Views.ActiveView.ActiveViewport.ZoomExtents()

            doc.Views.Redraw()

            Dim showViews As Boolean = True

            ' If the user answers this first question with False, the command ends with only the
            ' camera changed; the later questions accept Enter, which keeps their default of
            ' False.
            RhinoGet.GetBool(StringTable.GetString(12063), False, StringTable.GetString(12141), StringTable.GetString(12128), showViews)

            If showViews = False Then Return Result.Success

            Dim includeLast As Boolean = False

            RhinoGet.GetBool(StringTable.GetString(12132), True, StringTable.GetString(12141), StringTable.GetString(12128), includeLast)

            Dim includeLayout As Boolean = False

            RhinoGet.GetBool(StringTable.GetString(12108), True, StringTable.GetString(12141), StringTable.GetString(12128), includeLayout)

            Dim includeBottom As Boolean = False

            RhinoGet.GetBool(StringTable.GetString(11946), True, StringTable.GetString(12141), StringTable.GetString(12128), includeBottom)

            Dim bottomIsNonParametric As Boolean = False

            ' The non-parametric question is only asked when the bottom is included; otherwise it
            ' stays False.
            If includeBottom Then RhinoGet.GetBool(StringTable.GetString(11922), True, StringTable.GetString(12141), StringTable.GetString(12128), bottomIsNonParametric)

            Dim includeInsert As Boolean = False

            RhinoGet.GetBool(StringTable.GetString(11975), True, StringTable.GetString(12141), StringTable.GetString(12128), includeInsert)

            Dim bottomMesh As Mesh
            Dim topMesh As Mesh

            ' One set of remesh parameters serves all meshes below; the same table value is the
            ' target edge length and also the join and merge tolerance.
            Dim remeshParameters As New QuadRemeshParameters()

            remeshParameters.TargetEdgeLength = IntTable.GetDouble(21)

            remeshParameters.AdaptiveQuadCount = False

            Dim gridSnap As Boolean

            ' blMesh is only built when the last is included, and Zooming only reads BLMesh when
            ' IncludeLast is True.
            If includeLast Then

                If lastObject.IsSplitByVector = False Then

                    If lastObject.IsBackType = False Then

                        topMesh = Mesh.QuadRemeshBrep(lastObject.TopBrep, remeshParameters)

                        bottomMesh = Mesh.QuadRemeshBrep(lastObject.BottomBrep, remeshParameters)

                        ' In VB the bound is the upper index, so myBreps(3) holds four breps at
                        ' indices 0 to 3.
                        Dim myBreps(3) As Brep

                        myBreps(0) = lastObject.BlandBrep

                        myBreps(1) = lastObject.SideBrep

                        myBreps(2) = lastObject.SideCBrep

                        myBreps(3) = lastObject.SideLBrep

                        Dim joinBreps() As Brep = myBreps

                        ' JoinBreps returns an array and only its first joined piece is kept;
                        ' coplanar faces are then merged before remeshing.
                        Dim joinedBrep As Brep = Brep.JoinBreps(joinBreps, IntTable.GetDouble(21))(0)

                        joinedBrep.MergeCoplanarFaces(IntTable.GetDouble(21))

                        blMesh = Mesh.QuadRemeshBrep(joinedBrep, remeshParameters)

                        ' Top and bottom are meshed separately and appended to the joined side
                        ' mesh, giving one mesh.
                        blMesh.Append(bottomMesh)

                        blMesh.Append(topMesh)

                    Else

                        topMesh = Mesh.QuadRemeshBrep(lastObject.SplitTopBrep, remeshParameters)

                        bottomMesh = Mesh.QuadRemeshBrep(lastObject.BottomBrep, remeshParameters)

                        ' myBreps(4) holds five breps, adding the split side brep to the four
                        ' joined in the other branch.
                        Dim myBreps(4) As Brep

                        myBreps(0) = lastObject.BlandBrep

                        myBreps(1) = lastObject.SideBrep

                        myBreps(2) = lastObject.SideCBrep

                        myBreps(3) = lastObject.SideLBrep

                        myBreps(4) = lastObject.SplitSideBrep

                        Dim joinBreps() As Brep = myBreps

                        Dim joinedBrep As Brep = Brep.JoinBreps(joinBreps, IntTable.GetDouble(21))(0)

                        joinedBrep.MergeCoplanarFaces(IntTable.GetDouble(21))

                        blMesh = Mesh.QuadRemeshBrep(joinedBrep, remeshParameters)

                        blMesh.Append(bottomMesh)

                        blMesh.Append(topMesh)

                    End If

                Else

                    ' When the last is split by a vector, one brep, chosen by back type, is meshed
                    ' directly with no joining.
                    If lastObject.IsBackType = False Then
                        blMesh = Mesh.QuadRemeshBrep(lastObject.InvertBottomBrep, remeshParameters)
                    Else
                        blMesh = Mesh.QuadRemeshBrep(lastObject.BackBottomBrep, remeshParameters)
                    End If

                End If

                ' A SolidOrientation of -1 means the closed mesh faces inward; flipping vertex
                ' normals, face normals and face orientation turns it outward.
                If blMesh.SolidOrientation() = -1 Then blMesh.Flip(True, True, True)

            End If

            ' When the art stamp is enabled, blMesh is replaced whether or not the last was
            ' included, and the orientation check above is not applied to the replacement.
            If lastObject.ArtStampEnabled Then

                ' Without tremor the wavy surface is chosen by split and back type, giving four
                ' variants; with tremor the Last's AllBrep is meshed instead.
                If lastObject.TremorEnabled = False Then

                    If lastObject.IsSplitByVector = False Then

                        If lastObject.IsBackType = False Then

                            Dim wavyBrep As Brep = ExtractBrep(lastObject.WavySurface)

                            blMesh = Mesh.QuadRemeshBrep(wavyBrep, remeshParameters)

                        Else

                            Dim backWavyBrep As Brep = ExtractBrep(lastObject.BackWavySurface)

                            blMesh = Mesh.QuadRemeshBrep(backWavyBrep, remeshParameters)

                        End If

                    Else

                        If lastObject.IsBackType = False Then

                            Dim splitWavyBrep As Brep = ExtractBrep(lastObject.SplitWavySurface)

                            blMesh = Mesh.QuadRemeshBrep(splitWavyBrep, remeshParameters)

                        Else

                            Dim splitBackWavyBrep As Brep = ExtractBrep(lastObject.SplitBackWavySurface)

                            blMesh = Mesh.QuadRemeshBrep(splitBackWavyBrep, remeshParameters)

                        End If

                    End If

                Else

                    blMesh = Mesh.QuadRemeshBrep(lastObject.AllBrep, remeshParameters)

                End If

            End If

            RhinoApp.RunScript(StringTable.GetString(11776), True)

            ' Grid snap is saved, forced on for the first view, then turned off; it is set back on
            ' at the end only if it was on, so the user's setting is restored.
            gridSnap = doc.ModelAidSettings.GridSnap

            doc.ModelAidSettings.GridSnap = True

            Zooming(doc, includeLast, includeInsert, includeBottom, blMesh, True, bottomIsNonParametric, includeLayout)

            RhinoApp.RunScript(StringTable.GetString(11890), False)

            doc.ModelAidSettings.GridSnap = False

            RhinoApp.RunScript(StringTable.GetString(11542), False)

            RhinoApp.RunScript(StringTable.GetString(9698), True)

            ' Each ViewportConfigurator call sets up the active viewport from the origin and two
            ' vectors; the call at 472 passes NullVectorSource for the last vector instead.
            ViewportConfigurator.Configure(doc.Views.ActiveView.ActiveViewport, Point3d.Origin, DefaultPlaneFactory.GetVector(), UnitVectorProvider.GetVector(), True)

            Zooming(doc, includeLast, includeInsert, includeBottom, blMesh, True, bottomIsNonParametric, includeLayout)

            RhinoApp.RunScript(StringTable.GetString(11542), False)

            ViewportConfigurator.Configure(doc.Views.ActiveView.ActiveViewport, Point3d.Origin, DefaultPlaneFactory.GetVector(), NullVectorSource.GetVector(), True)

            Zooming(doc, includeLast, includeInsert, includeBottom, blMesh, True, bottomIsNonParametric, includeLayout)

            RhinoApp.RunScript(StringTable.GetString(9680), False)

            ' The two extra views are only produced when the bottom is included; they call Zooming
            ' without zoom extents, so the framing comes from the Configure call alone.
            If includeBottom Then

                ViewportConfigurator.Configure(doc.Views.ActiveView.ActiveViewport, Point3d.Origin, VectorUnitizer.Apply(UnitVectorProvider.GetVector()), NullVectorSource.GetVector(), True)

                Zooming(doc, includeLast, includeInsert, includeBottom, blMesh, False, bottomIsNonParametric, includeLayout)

                RhinoApp.RunScript(StringTable.GetString(9680), False)

                ViewportConfigurator.Configure(doc.Views.ActiveView.ActiveViewport, Point3d.Origin, DefaultPlaneFactory.GetVector(), VectorUnitizer.Apply(UnitVectorProvider.GetVector()), True)

                Zooming(doc, includeLast, includeInsert, includeBottom, blMesh, False, bottomIsNonParametric, includeLayout)

                RhinoApp.RunScript(StringTable.GetString(9680), False)

            End If

            RhinoApp.RunScript(StringTable.GetString(9456), True)

            ' The final Configure call uses the same arguments as the one at 466.
            ViewportConfigurator.Configure(doc.Views.ActiveView.ActiveViewport, Point3d.Origin, DefaultPlaneFactory.GetVector(), UnitVectorProvider.GetVector(), True)

            RhinoApp.RunScript(StringTable.GetString(9434), True)

            If gridSnap Then doc.ModelAidSettings.GridSnap = True

            Return Result.Success

        End Function

        ''' <summary>
        ''' Rebuilds the displayed geometry for one view in two passes separated by scripts: the
        ''' first pass always adds a last shape and the Bottom's bland brep for zooming, the second
        ''' adds only the included objects.
        ''' </summary>
        Public Sub Zooming(ByVal doc As RhinoDoc, ByVal IncludeLast As Boolean, ByVal IncludeInsert As Boolean,
                           ByVal IncludeBottom As Boolean, ByVal BLMesh As Mesh,
                           ByVal ZoomExtents As Boolean, ByVal BottomIsNonParametric As Boolean,
                           ByVal IncludeLayout As Boolean)

            Dim lastObject As Last = BrariRexPlugIn.Instance.Last

            Dim docSetup As DocumentSettings = BrariRexPlugIn.Instance.DocSettings

            Dim insertObject As Insert = BrariRexPlugIn.Instance.Insert

            Dim bottomObject As Bottom = BrariRexPlugIn.Instance.Bottom

            If BottomIsNonParametric Then RhinoApp.RunScript(StringTable.GetString(9029), False)

            If IncludeLayout Then RhinoApp.RunScript(StringTable.GetString(8843), False)

            RhinoApp.RunScript(StringTable.GetString(8955), False)

            If IncludeLast Then
                ' When the last is excluded, the Last's bottom brep is added in place of BLMesh,
                ' which may then be Nothing; DirectCast throws if the stored attributes are not
                ' ObjectAttributes.
                doc.Objects.AddMesh(BLMesh, DirectCast(docSetup.SettingsAttributes, ObjectAttributes))
            Else
                doc.Objects.AddBrep(lastObject.BottomBrep, DirectCast(docSetup.SettingsAttributes, ObjectAttributes))
            End If

            doc.Objects.AddBrep(bottomObject.BlandBrep, DirectCast(docSetup.SettingsBottomAttribute, ObjectAttributes))

            ' Zooming happens while only the first-pass objects are present, so the extents come
            ' from those objects.
            If ZoomExtents Then doc.Views.ActiveView.ActiveViewport.ZoomExtents()

            RhinoApp.RunScript(StringTable.GetString(8955), False)

            If BottomIsNonParametric Or IncludeLayout Then RhinoApp.RunScript(StringTable.GetString(8899), False)

            If IncludeLast Then doc.Objects.AddMesh(BLMesh, DirectCast(docSetup.SettingsAttributes, ObjectAttributes))

            ' A non-parametric bottom is never added as the bland brep in the second pass, even
            ' when the bottom is included.
            If IncludeBottom And BottomIsNonParametric = False Then
                doc.Objects.AddBrep(bottomObject.BlandBrep, DirectCast(docSetup.SettingsBottomAttribute, ObjectAttributes))
            End If

            If IncludeInsert Then
                doc.Objects.AddBrep(insertObject.InsertBrep, DirectCast(docSetup.SettingsInsertAttributes, ObjectAttributes))
            End If

            RhinoApp.RunScript(StringTable.GetString(8920), False)

        End Sub

    End Class

End Namespace
