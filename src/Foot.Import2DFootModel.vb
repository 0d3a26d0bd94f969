' Brings a two-dimensional foot source into the Rhino document as the scan object and turns a few
' user-picked landmarks into the Foot fields that later design steps read. Control runs in one
' long sequence: import, plan-view setup, optional scale calibration, landmark picks, a change of
' basis that puts the heel at the origin with the axis along X, a chain of optional corrections,
' the toe-off picks and a final placement against the Last settings. During every transform the
' landmarks exist as temporary point objects, and each field or local is read back from its object
' afterwards, so the document and the fields stay in step. At the end the helper objects are
' deleted and the final positions are snapshotted into the Original* fields.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.DocObjects.Tables
Imports Rhino.Collections
Imports Rhino.FileIO
Imports Rhino.Display
Imports Rhino.UI.Dialogs
Imports Rhino.ApplicationSettings
Imports System.Enum
Imports System.Drawing.Image
Imports System.Math
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Text
Imports System.Security.Cryptography
Imports Cryptolens.Licensing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Interaction

Partial Public Class Foot

#Region " Import Models "

    ''' <summary>
    ''' Imports a foot image or drawing as the scan, has the user pick landmarks, aligns heel and
    ''' axis to world X, marks the toe-off line and places the result relative to the last. It
    ''' returns False if a landmark pick is cancelled, and True whenever it completes.
    ''' </summary>
    Public Function Import2DFootModel(ByVal doc As RhinoDoc, ByVal FileName As String) As Boolean
        '##########################
        ' SETUP CONTROL PARAMETERS
        ControlParameters()
        '##########################

        doc.Views.RedrawEnabled = False

        ' Unchecks the curve, group and layer selector toggles held in the plugin's document
        ' settings, and refreshes each control so its display matches the new state before the
        ' import begins.
        PluginState.Instance.DocumentSettings.CurveSelector.Checked = False
        PluginState.Instance.DocumentSettings.CurveSelector.Refresh()
        PluginState.Instance.DocumentSettings.GroupSelector.Checked = False
        PluginState.Instance.DocumentSettings.GroupSelector.Refresh()
        PluginState.Instance.DocumentSettings.LayerSelector.Checked = False
        PluginState.Instance.DocumentSettings.LayerSelector.Refresh()

        ' Local aliases for the shared plugin state: lastSettings supplies the reference point,
        ' position, correction and scale factor for the final placement, and settings drives every
        ' optional branch below.
        Dim lastSettings As Last = PluginState.Instance.Last
        Dim settings As DocumentSettings = PluginState.Instance.DocumentSettings

        ' Near osnap is on only for the import and view setup. It is switched off before the
        ' landmark picks and switched back on for the toe-off picks further down.
        ModelAidSettings.OsnapModes = OsnapModes.Near

        Dim activeView As RhinoView
        Dim medialMark, lateralMark As Point3d
        Dim baseCurve As NurbsCurve
        Dim basePoint As Point3d
        Dim axisDirection, upVector, sideVector As Vector3d
        Dim footPlane As Plane
        Dim xform As Transform
        Dim pointAttributes As ObjectAttributes
        Dim medialMarkId, lateralMarkId, toeOffCurveId As Guid
        Dim lineStart, lineEnd As Point3d
        Dim guideLine As Line
        Dim guideLineId As Guid
        Dim toeOffCurve As Curve
        Dim toeOffDirection As Vector3d
        Dim toeOffLine As Line
        Dim toeOffLineId, toeOffStartId, toeOffEndId As Guid
        Dim targetPlane As Plane
        Dim scanObject As RhinoObject
        Dim layerName As String
        Dim layerIndex As Integer
        Dim scanAttributes As ObjectAttributes
        Dim namedViewIndex As Integer
        Dim img As Image
        Dim horizontalResolution, verticalResolution As Single
        Dim pixelWidth, pixelHeight As Integer
        Dim imageWidth, imageHeight As Double
        Dim pictureObjects As IEnumerable(Of RhinoObject)
        Dim pictureEnumerator As IEnumerator(Of RhinoObject)
        Dim pictureObject As RhinoObject
        Dim objectCount As Integer
        Dim importedObjects As IEnumerable(Of RhinoObject)
        Dim importedEnumerator As IEnumerator(Of RhinoObject)
        Dim importedObject As RhinoObject

        ' IMPORT IMAGE / SCAN
        If FileName.EndsWith(StringTable.GetString(52336)) Or FileName.EndsWith(StringTable.GetString(52315)) Or FileName.EndsWith(StringTable.GetString(52121)) Or FileName.EndsWith(StringTable.GetString(52202)) Then
            ' Image branch: only the pixel size and resolution are read. The image is disposed at
            ' once so the file handle is released before Rhino opens the same file for the picture
            ' frame.
            img = Image.FromFile(FileName)
            horizontalResolution = img.HorizontalResolution
            verticalResolution = img.VerticalResolution
            pixelWidth = img.Width
            pixelHeight = img.Height
            img.Dispose()

            ' Pixels divided by the resolution (pixels per inch) gives inches, which the table
            ' factor then converts to model size. For example, 2480 pixels at 300 dpi is about
            ' 8.27 inches before that factor is applied.
            imageWidth = pixelWidth / horizontalResolution * DataTables.GetDouble(197)
            imageHeight = pixelHeight / verticalResolution * DataTables.GetDouble(197)

            ' The frame lies on the world XY plane, is built as a surface rather than a mesh, and
            ' has its bitmap embedded in the document.
            ScanId = doc.Objects.AddPictureFrame(Plane.WorldXY, FileName, False, imageWidth, imageHeight, True, True)

            ' ScanId is then set to the first object that the document's object list yields. That
            ' object is given the scan name, the scan layer and a wire density of -1, which turns
            ' off its isocurve display.
            pictureObjects = doc.Objects.GetObjectList(ObjectType.AnyObject)
            pictureEnumerator = pictureObjects.GetEnumerator()
            pictureEnumerator.MoveNext()
            pictureObject = pictureEnumerator.Current

            ScanId = pictureObject.Id
            pictureObject.Attributes.WireDensity = -1
            ' The layer index is read late-bound from settings.ScanLayer, through a property name
            ' taken from the string table.
            pictureObject.Attributes.LayerIndex = CInt(CallByName(settings.ScanLayer, StringTable.GetString(52207), CallType.Get))
            pictureObject.Attributes.Name = StringTable.GetString(51974)
            pictureObject.CommitChanges()

        Else
            ' IMPORT DWG
            objectCount = 1
            ' Non-image branch: the count starts at 1, the user may change it, and it is spliced
            ' into the scripted import command together with the file name.
            RhinoGet.GetInteger(StringTable.GetString(51993), False, objectCount)

            RhinoApp.RunScript(StringTable.GetString(51873) & FileName & StringTable.GetString(51867) & objectCount & StringTable.GetString(51946), False)

            ' As in the image branch, the id is taken first from the most recent object and then
            ' replaced by the first object the object list yields. That object receives the scan
            ' name, layer and wire density.
            ScanId = doc.Objects.MostRecentObject().Id

            importedObjects = doc.Objects.GetObjectList(ObjectType.AnyObject)
            importedEnumerator = importedObjects.GetEnumerator()
            importedEnumerator.MoveNext()
            importedObject = importedEnumerator.Current

            ScanId = importedObject.Id
            importedObject.Attributes.WireDensity = -1
            importedObject.Attributes.LayerIndex = CInt(CallByName(settings.ScanLayer, StringTable.GetString(52207), CallType.Get))
            importedObject.Attributes.Name = StringTable.GetString(51974)
            importedObject.CommitChanges()

        End If

        ' The design view is maximized and made active, and its viewport is saved as a named view.
        ' That named view is restored at the end, so the user returns to the same framing.
        RhinoDoc.ActiveDoc.Views.ActiveView.Maximized = True
        doc.NamedViews.Add(StringTable.GetString(51769), PluginState.Instance.DesignView.ActiveViewportID)
        doc.Views.ActiveView = PluginState.Instance.DesignView
        doc.Views.ActiveView.Maximized = True

        'TOP VIEW
        PluginState.Instance.DesignView.ActiveViewport.SetToPlanView(Plane.WorldXY.Origin, New Vector3d(DataTables.GetDouble(9), DataTables.GetDouble(13), DataTables.GetDouble(13)), Plane.WorldXY.YAxis, True)
        ' The viewport has just been set to a plan view on world XY, with its X direction built
        ' from table values and world Y as up, so zooming to extents frames the scan from above.
        doc.Views.ActiveView.ActiveViewport.ZoomExtents()

        activeView = doc.Views.ActiveView

        ' Landmark picks below are made on the XY plane, so a perspective view is switched to
        ' parallel projection first.
        If activeView IsNot Nothing AndAlso activeView.ActiveViewport.IsParallelProjection = False Then
            activeView.ActiveViewport.ChangeToParallelProjection(True)
            activeView.Redraw()
        End If

        ' With osnap off and redraw re-enabled, the scan stays visible while the scale and
        ' landmark prompts run.
        ModelAidSettings.OsnapModes = OsnapModes.None
        doc.Views.RedrawEnabled = True

        ' Flatbed scans are mirrored across the world YZ plane, which negates every X coordinate
        ' of the scan, before any landmark is picked.
        If settings.SourceIsFlatbedScanner Then
            doc.Views.RedrawEnabled = False
            Dim mirrorTransform As Transform = Transform.Mirror(Plane.WorldYZ)
            ScanId = doc.Objects.Transform(ScanId, mirrorTransform, True)
            doc.Views.ActiveView.ActiveViewport.ZoomExtents()
            doc.Views.RedrawEnabled = True
            doc.Views.Redraw()

            ' Calibration compares the picked length with a known distance, which defaults to a
            ' table value and is kept if the user accepts without typing. The scan is scaled along
            ' X by their ratio, with the Y and Z factors taken from the table. For example, points
            ' picked 95 apart with a known 100 give an X factor of about 1.053.
            If settings.CalibrateScale Then
                Dim referencePoint1 As Point3d
                Dim referencePoint2 As Point3d
                RhinoGet.GetPoint(StringTable.GetString(51835), False, referencePoint1)
                RhinoGet.GetPoint(StringTable.GetString(51588), False, referencePoint2)
                Dim referenceLength As Double = New Line(referencePoint1, referencePoint2).Length
                Dim referenceDistance As Double = DataTables.GetDouble(52)
                RhinoGet.GetNumber(StringTable.GetString(51497), True, referenceDistance)
                Dim calibration As Transform = Transform.Scale(Plane.WorldXY, referenceDistance / referenceLength, DataTables.GetDouble(21), DataTables.GetDouble(21))
                ScanId = doc.Objects.Transform(ScanId, calibration, True)
            End If
        Else
            ' Non-flatbed sources never calibrate, so the setting is cleared here and any later
            ' reader sees it as off.
            settings.CalibrateScale = False
        End If

        If settings.SourceIsFlatbedScanner = False Then
            ' Optional uniform scaling about the world origin for non-flatbed sources. The factor
            ' is the typed real distance divided by the picked distance, so 200 typed over 180
            ' measured gives about 1.111.
            If MsgBox(StringTable.GetString(51583), MsgBoxStyle.YesNo, StringTable.GetString(51370)) = MsgBoxResult.Yes Then
                Dim realDistance As Double
                Dim distancePoint1 As Point3d
                Dim distancePoint2 As Point3d
                RhinoGet.GetNumber(StringTable.GetString(51364), False, realDistance)
                RhinoGet.GetPoint(StringTable.GetString(51402), False, distancePoint1)
                RhinoGet.GetPoint(StringTable.GetString(51262), False, distancePoint2)
                Dim measuredDistance As Double = MeasureTools.Distance(distancePoint1, distancePoint2)
                Dim scaleFactor As Double = realDistance / measuredDistance
                Dim scaleTransform As Transform = Transform.Scale(Point3d.Origin, scaleFactor)
                ScanId = doc.Objects.Transform(ScanId, scaleTransform, True)
                doc.Views.ActiveView.ActiveViewport.ZoomExtents()
            End If
        End If

        If settings.SourceIsFlatbedScanner Then
            ' Flatbed sources need a mark beside both the medial and the lateral point. Other
            ' sources pick only the two points, so medialMark and lateralMark keep their default
            ' value and are still added as points below. Any cancelled pick returns False, leaving
            ' the scan already imported and scaled in the document.
            If RhinoGet.GetPoint(StringTable.GetString(51223), False, MedialPoint) <> Result.Success Then Return False
            If RhinoGet.GetPoint(StringTable.GetString(51118), False, medialMark) <> Result.Success Then Return False
            If RhinoGet.GetPoint(StringTable.GetString(51093), False, LateralPoint) <> Result.Success Then Return False
            If RhinoGet.GetPoint(StringTable.GetString(50956), False, lateralMark) <> Result.Success Then Return False
        Else
            If RhinoGet.GetPoint(StringTable.GetString(50705), False, MedialPoint) <> Result.Success Then Return False
            If RhinoGet.GetPoint(StringTable.GetString(50756), False, LateralPoint) <> Result.Success Then Return False
        End If

        ' Heel and toe are required, and cancelling either one also returns False.
        If RhinoGet.GetPoint(StringTable.GetString(50571), False, HeelPoint) <> Result.Success Then Return False
        If RhinoGet.GetPoint(StringTable.GetString(50682), False, ToePoint) <> Result.Success Then Return False
        ' Picking is optional here. If nothing is picked, AxisPoint is left unset and the
        ' next block derives it. A point picked exactly at the origin is replaced the same way.
        RhinoGet.GetPoint(StringTable.GetString(50475), True, AxisPoint)

        ' The fallback axis point lies on the medial-lateral line at that line's length times the
        ' ratio of two table values. For a 100-unit line and a ratio r, it sits 100·r from
        ' MedialPoint.
        If AxisPoint = Point3d.Origin OrElse Not AxisPoint.IsValid Then
            Dim axisCurve As NurbsCurve = New Line(MedialPoint, LateralPoint).ToNurbsCurve()
            AxisPoint = axisCurve.PointAtLength(axisCurve.GetLength() * DataTables.GetDouble(181) / DataTables.GetDouble(21))
        End If

        ' Redraw stays off while the landmarks are created, aligned and corrected, so the view
        ' updates only after all corrections have run.
        doc.Views.RedrawEnabled = False

        baseCurve = New Line(MedialPoint, LateralPoint).ToNurbsCurve()
        basePoint = baseCurve.PointAtLength(baseCurve.GetLength() * DataTables.GetDouble(198))

        ' The foot frame has its origin at the heel and its X along heel-to-axis. Its Y is the
        ' cross product of the table-built up vector with that direction. The change of basis from
        ' this frame to world XY brings the heel to the origin and the axis onto X.
        axisDirection = AxisPoint - HeelPoint
        upVector = New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))
        sideVector = Vector3d.CrossProduct(upVector, axisDirection)
        footPlane = New Plane(HeelPoint, axisDirection, sideVector)
        xform = Transform.ChangeBasis(Plane.WorldXY, footPlane)

        ' One attributes object is reused for every landmark, with only its Name changed before
        ' each AddPoint. The landmarks become document points so that the same document transform
        ' can be applied to them and to the scan.
        pointAttributes = New ObjectAttributes()
        pointAttributes.Name = StringTable.GetString(50453)
        MedialPointId = doc.Objects.AddPoint(MedialPoint, pointAttributes)
        pointAttributes.Name = StringTable.GetString(50544)
        medialMarkId = doc.Objects.AddPoint(medialMark, pointAttributes)
        pointAttributes.Name = StringTable.GetString(50343)
        LateralPointId = doc.Objects.AddPoint(LateralPoint, pointAttributes)
        pointAttributes.Name = StringTable.GetString(50306)
        lateralMarkId = doc.Objects.AddPoint(lateralMark, pointAttributes)
        pointAttributes.Name = StringTable.GetString(50417)
        HeelPointId = doc.Objects.AddPoint(HeelPoint, pointAttributes)
        pointAttributes.Name = StringTable.GetString(50238)
        ToePointId = doc.Objects.AddPoint(ToePoint, pointAttributes)
        pointAttributes.Name = StringTable.GetString(50302)
        AxisPointId = doc.Objects.AddPoint(AxisPoint, pointAttributes)

        ' Each landmark object is transformed, the returned id is kept, and the point value is
        ' read back from the object's geometry. The field and the document object therefore hold
        ' the same location, and the same pattern repeats after every later transform.
        MedialPointId = doc.Objects.Transform(MedialPointId, xform, True)
        MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
        medialMarkId = doc.Objects.Transform(medialMarkId, xform, True)
        medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
        LateralPointId = doc.Objects.Transform(LateralPointId, xform, True)
        LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
        lateralMarkId = doc.Objects.Transform(lateralMarkId, xform, True)
        lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
        HeelPointId = doc.Objects.Transform(HeelPointId, xform, True)
        HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
        ToePointId = doc.Objects.Transform(ToePointId, xform, True)
        ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
        AxisPointId = doc.Objects.Transform(AxisPointId, xform, True)
        AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
        ScanId = doc.Objects.Transform(ScanId, xform, True)

        ' Optional length scaling about the heel, uniform in every direction. After alignment the
        ' foot length is ToePoint.X minus HeelPoint.X, so a measured 240 and a typed 260 give a
        ' factor of about 1.083.
        If settings.SourceIsFlatbedScanner = False Then
            If MsgBox(StringTable.GetString(50265), MsgBoxStyle.YesNo, StringTable.GetString(51370)) = MsgBoxResult.Yes Then
                Dim footLength As Double
                RhinoGet.GetNumber(StringTable.GetString(54880), False, footLength)
                Dim currentLength As Double = ToePoint.X - HeelPoint.X
                Dim lengthFactor As Double = footLength / currentLength
                xform = Transform.Scale(HeelPoint, lengthFactor)

                MedialPointId = doc.Objects.Transform(MedialPointId, xform, True)
                MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
                medialMarkId = doc.Objects.Transform(medialMarkId, xform, True)
                medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
                LateralPointId = doc.Objects.Transform(LateralPointId, xform, True)
                LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
                lateralMarkId = doc.Objects.Transform(lateralMarkId, xform, True)
                lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
                HeelPointId = doc.Objects.Transform(HeelPointId, xform, True)
                HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
                ToePointId = doc.Objects.Transform(ToePointId, xform, True)
                ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
                AxisPointId = doc.Objects.Transform(AxisPointId, xform, True)
                AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
                ScanId = doc.Objects.Transform(ScanId, xform, True)
            End If
        End If

        ' Sock compensation shortens length and width by the same amount: the sock thickness times
        ' a table factor. It then scales about the heel with those two ratios. For length 250,
        ' width 100 and a reduction of 4, the ratios are 0.984 and 0.96, so width shrinks
        ' proportionally more than length.
        If settings.CompensateForSockThickness Then
            Dim fullLength As Double = ToePoint.X - HeelPoint.X
            Dim reducedLength As Double = fullLength - settings.OffsetModelSockThickness * DataTables.GetDouble(1)
            Dim lengthRatio As Double = reducedLength / fullLength
            Dim fullWidth As Double = Math.Abs(MedialPoint.Y - LateralPoint.Y)
            Dim reducedWidth As Double = fullWidth - settings.OffsetModelSockThickness * DataTables.GetDouble(1)
            Dim widthRatio As Double = reducedWidth / fullWidth
            xform = Transform.Scale(New Plane(HeelPoint, Vector3d.ZAxis), lengthRatio, widthRatio, DataTables.GetDouble(21))

            MedialPointId = doc.Objects.Transform(MedialPointId, xform, True)
            MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
            medialMarkId = doc.Objects.Transform(medialMarkId, xform, True)
            medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
            LateralPointId = doc.Objects.Transform(LateralPointId, xform, True)
            LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
            lateralMarkId = doc.Objects.Transform(lateralMarkId, xform, True)
            lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
            HeelPointId = doc.Objects.Transform(HeelPointId, xform, True)
            HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
            ToePointId = doc.Objects.Transform(ToePointId, xform, True)
            ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
            AxisPointId = doc.Objects.Transform(AxisPointId, xform, True)
            AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
            ScanId = doc.Objects.Transform(ScanId, xform, True)
        End If

        ' For flatbed scans, scripted commands are built from the medial and lateral Y values and
        ' their marks. The two command variants swap order between left and right feet. Each
        ' number is formatted through a late-bound call with NumberFormat.
        If settings.SourceIsFlatbedScanner Then
            RhinoApp.RunScript(StringTable.GetString(54871), False)
            If PluginState.Instance.RightFoot.Checked = False Then
                RhinoApp.RunScript(StringTable.GetString(54466), False)
            Else
                RhinoApp.RunScript(StringTable.GetString(54289), False)
            End If
            RhinoApp.RunScript(CStr(StringTable.GetString(54181) & CallByName(MedialPoint.Y, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54253) & CallByName(medialMark.Y, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54064)), False)
            If PluginState.Instance.RightFoot.Checked = False Then
                RhinoApp.RunScript(StringTable.GetString(54289), False)
            Else
                RhinoApp.RunScript(StringTable.GetString(54466), False)
            End If
            RhinoApp.RunScript(CStr(StringTable.GetString(54181) & CallByName(LateralPoint.Y, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54253) & CallByName(lateralMark.Y, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54064)), False)

            ' The scripted commands act on document objects, so every landmark field is refreshed
            ' from its object before it is used again.
            MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
            medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
            LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
            lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
            ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
            AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
            HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
        End If

        If settings.SourceIsFlatbedScanner = False Then
            ' Drawing instrument compensation scales about the world origin: first in X by
            ' L/(L+d), then in Y by W/(W+d). Here L is the heel-to-toe length, W the
            ' medial-lateral width and d the instrument diameter. Both transforms are built before
            ' either is applied, and L 250 with d 2 gives 0.992.
            If settings.CompensateForDrawingInstrumentDiameter Then
                Dim lengthScale As Transform = Transform.Scale(Plane.WorldXY, Math.Abs(ToePoint.X - HeelPoint.X) / (Math.Abs(ToePoint.X - HeelPoint.X) + settings.DrawingInstrumentDiameter), DataTables.GetDouble(21), DataTables.GetDouble(21))
                Dim widthScale As Transform = Transform.Scale(Plane.WorldXY, DataTables.GetDouble(21), Math.Abs(MedialPoint.Y - LateralPoint.Y) / (Math.Abs(MedialPoint.Y - LateralPoint.Y) + settings.DrawingInstrumentDiameter), DataTables.GetDouble(21))

                ScanId = doc.Objects.Transform(ScanId, lengthScale, True)
                ScanId = doc.Objects.Transform(ScanId, widthScale, True)

                MedialPointId = doc.Objects.Transform(MedialPointId, lengthScale, True)
                MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
                MedialPointId = doc.Objects.Transform(MedialPointId, widthScale, True)
                MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
                LateralPointId = doc.Objects.Transform(LateralPointId, lengthScale, True)
                LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
                LateralPointId = doc.Objects.Transform(LateralPointId, widthScale, True)
                LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
                HeelPointId = doc.Objects.Transform(HeelPointId, lengthScale, True)
                HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
                HeelPointId = doc.Objects.Transform(HeelPointId, widthScale, True)
                HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
                ToePointId = doc.Objects.Transform(ToePointId, lengthScale, True)
                ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
                ToePointId = doc.Objects.Transform(ToePointId, widthScale, True)
                ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
                AxisPointId = doc.Objects.Transform(AxisPointId, lengthScale, True)
                AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
                AxisPointId = doc.Objects.Transform(AxisPointId, widthScale, True)
                AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
            End If
        End If

        ' Mirroring runs scripted commands that pair the medial and lateral Y values with those
        ' values times a table factor. It uses the same foot-dependent order as the flatbed step,
        ' then refreshes the landmarks from the document.
        If settings.MirrorPoints Then
            If PluginState.Instance.RightFoot.Checked = False Then
                RhinoApp.RunScript(StringTable.GetString(54466), False)
            Else
                RhinoApp.RunScript(StringTable.GetString(54289), False)
            End If
            RhinoApp.RunScript(CStr(StringTable.GetString(54181) & CallByName(MedialPoint.Y, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54253) & CallByName(MedialPoint.Y * DataTables.GetDouble(199), StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54064)), False)
            If PluginState.Instance.RightFoot.Checked = False Then
                RhinoApp.RunScript(StringTable.GetString(54289), False)
            Else
                RhinoApp.RunScript(StringTable.GetString(54466), False)
            End If
            RhinoApp.RunScript(CStr(StringTable.GetString(54181) & CallByName(LateralPoint.Y, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54253) & CallByName(LateralPoint.Y * DataTables.GetDouble(199), StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(54064)), False)

            MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
            medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
            LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
            lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
            ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
            AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
            HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location

            ' A further scripted sequence uses the toe X and that X times the same table factor,
            ' after which the landmarks are refreshed again.
            RhinoApp.RunScript(StringTable.GetString(58831), False)
            RhinoApp.RunScript(StringTable.GetString(57927), False)
            RhinoApp.RunScript(CStr(StringTable.GetString(57655) & CallByName(ToePoint.X, StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(65070) & CallByName(ToePoint.X * DataTables.GetDouble(199), StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(65056)), False)

            MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
            medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
            LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
            lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
            ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
            AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
            HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
        End If

        doc.Views.ActiveView.ActiveViewport.ZoomExtents()
        doc.Views.RedrawEnabled = True

        ' The guide line sits at an X derived from ToePoint.X. It spans the medial-lateral width
        ' divided by a table factor on each side of the axis.
        lineStart = New Point3d(ToePoint.X * DataTables.GetDouble(21) / DataTables.GetDouble(56), -Math.Abs(MedialPoint.Y - LateralPoint.Y) / DataTables.GetDouble(1), DataTables.GetDouble(13))
        lineEnd = New Point3d(ToePoint.X * DataTables.GetDouble(21) / DataTables.GetDouble(56), Math.Abs(MedialPoint.Y - LateralPoint.Y) / DataTables.GetDouble(1), DataTables.GetDouble(13))
        guideLine = New Line(lineStart, lineEnd)
        guideLineId = doc.Objects.AddLine(guideLine)

        ' Every answer runs a scripted command at the same X; only the closing string differs,
        ' chosen by the answer and, for No, by foot side. The curve it creates must end up as the
        ' most recent object, because the next step takes it from there.
        If MsgBox(StringTable.GetString(65052), MsgBoxStyle.YesNo, StringTable.GetString(51370)) = MsgBoxResult.Yes Then
            RhinoApp.RunScript(CStr(StringTable.GetString(64917) & CallByName(ToePoint.X * DataTables.GetDouble(21) / DataTables.GetDouble(56), StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(63535)), False)
        Else
            If PluginState.Instance.RightFoot.Checked Then
                RhinoApp.RunScript(CStr(StringTable.GetString(64917) & CallByName(ToePoint.X * DataTables.GetDouble(21) / DataTables.GetDouble(56), StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(63584)), False)
            Else
                RhinoApp.RunScript(CStr(StringTable.GetString(64917) & CallByName(ToePoint.X * DataTables.GetDouble(21) / DataTables.GetDouble(56), StringTable.GetString(54172), CallType.Method, NumberFormat) & StringTable.GetString(63552)), False)
            End If
        End If

        toeOffCurveId = doc.Objects.MostRecentObject().Id
        toeOffCurve = TryCast(doc.Objects.Find(toeOffCurveId).Geometry, Curve)
        ' Reversing makes the curve run from its higher-Y end to its lower-Y end, so the X
        ' difference in the arcsine has a fixed sense. For a curve from (100, 40) to (90, -40),
        ' the length is about 80.6 and the angle asin(10/80.6) is about 0.124 rad; a right foot
        ' negates it.
        If toeOffCurve.PointAtStart.Y < toeOffCurve.PointAtEnd.Y Then toeOffCurve.Reverse()

        ToeOffAngle = Math.Asin((toeOffCurve.PointAtStart.X - toeOffCurve.PointAtEnd.X) / toeOffCurve.GetLength())
        If PluginState.Instance.RightFoot.Checked Then ToeOffAngle = -ToeOffAngle

        ' Near osnap is switched back on so that the two toe-off picks can snap near existing
        ' geometry.
        ModelAidSettings.OsnapModes = OsnapModes.Near

        RhinoGet.GetPoint(StringTable.GetString(63378), False, ToeOffStartPoint)
        RhinoGet.GetPoint(StringTable.GetString(63246), False, ToeOffEndPoint)

        ' The right-foot angle was already negated, so both branches rotate the table-built
        ' direction by the negative of the raw arcsine. For the example above, that is about
        ' -0.124 rad about Z.
        toeOffDirection = New Vector3d(DataTables.GetDouble(27), DataTables.GetDouble(13), DataTables.GetDouble(13))
        If PluginState.Instance.RightFoot.Checked Then
            toeOffDirection.Rotate(ToeOffAngle, Vector3d.ZAxis)
        Else
            toeOffDirection.Rotate(-ToeOffAngle, Vector3d.ZAxis)
        End If

        ' The helper line starts on the picked toe-off segment, at that segment's length divided
        ' by a table factor measured from ToeOffStartPoint. It runs along the rotated direction,
        ' with a length of ToePoint.X divided by another table factor.
        toeOffLine = New Line(New Line(ToeOffStartPoint, ToeOffEndPoint).ToNurbsCurve().PointAtLength(New Line(ToeOffStartPoint, ToeOffEndPoint).Length / DataTables.GetDouble(1)), toeOffDirection, ToePoint.X / DataTables.GetDouble(53))
        toeOffLineId = doc.Objects.AddLine(toeOffLine)

        ' The heel is picked a second time with the same prompt. The new value replaces HeelPoint,
        ' its old point object is swapped for a new unnamed one, and the foot frame below is
        ' rebuilt from it.
        RhinoGet.GetPoint(StringTable.GetString(50571), False, HeelPoint)

        ' The guide line, the toe-off curve and the helper line only guide the picks and are
        ' removed before the final transform.
        doc.Objects.Delete(guideLineId, True)
        ' All three helpers are deleted before the final placement, so none of them is moved by
        ' the transform below.
        doc.Objects.Delete(toeOffCurveId, True)
        doc.Objects.Delete(toeOffLineId, True)

        ModelAidSettings.OsnapModes = OsnapModes.None
        doc.Views.RedrawEnabled = False

        doc.Objects.Delete(HeelPointId, True)
        HeelPointId = doc.Objects.AddPoint(HeelPoint)

        ' The toe-off points join the landmarks as named document objects, so the final transform
        ' moves them with the rest.
        pointAttributes.Name = StringTable.GetString(63128)
        toeOffStartId = doc.Objects.AddPoint(ToeOffStartPoint, pointAttributes)
        pointAttributes.Name = StringTable.GetString(63224)
        toeOffEndId = doc.Objects.AddPoint(ToeOffEndPoint, pointAttributes)

        ' The frame is rebuilt from the re-picked heel and the current axis point, in the same way
        ' as the first alignment.
        axisDirection = AxisPoint - HeelPoint
        upVector = New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))
        sideVector = Vector3d.CrossProduct(upVector, axisDirection)
        footPlane = New Plane(HeelPoint, axisDirection, sideVector)

        ' The target plane sits on X at the last's reference X minus the heel X, plus the position
        ' times the last's scale factor. When ApplyCorrection is on, the correction is subtracted
        ' from the position first. For reference X 50, heel X 5, position 10 and scale 1.1, that
        ' gives 56; with a correction of 2 it gives 53.8. Its other coordinates come from the
        ' table, and its normal is world Z.
        If settings.ApplyCorrection = False Then
            targetPlane = New Plane(New Point3d(lastSettings.ReferencePoint.X - HeelPoint.X + lastSettings.Position * CDbl(lastSettings.ScaleFactor), DataTables.GetDouble(13), DataTables.GetDouble(13)), Vector3d.ZAxis)
        Else
            targetPlane = New Plane(New Point3d(lastSettings.ReferencePoint.X - HeelPoint.X + (lastSettings.Position - lastSettings.Correction) * CDbl(lastSettings.ScaleFactor), DataTables.GetDouble(13), DataTables.GetDouble(13)), Vector3d.ZAxis)
        End If

        ' A single change of basis between the rebuilt foot frame and the target plane moves the
        ' scan and every landmark, including the toe-off points, together.
        xform = Transform.ChangeBasis(targetPlane, footPlane)

        MedialPointId = doc.Objects.Transform(MedialPointId, xform, True)
        MedialPoint = TryCast(doc.Objects.Find(MedialPointId).Geometry, Rhino.Geometry.Point).Location
        medialMarkId = doc.Objects.Transform(medialMarkId, xform, True)
        medialMark = TryCast(doc.Objects.Find(medialMarkId).Geometry, Rhino.Geometry.Point).Location
        LateralPointId = doc.Objects.Transform(LateralPointId, xform, True)
        LateralPoint = TryCast(doc.Objects.Find(LateralPointId).Geometry, Rhino.Geometry.Point).Location
        lateralMarkId = doc.Objects.Transform(lateralMarkId, xform, True)
        lateralMark = TryCast(doc.Objects.Find(lateralMarkId).Geometry, Rhino.Geometry.Point).Location
        HeelPointId = doc.Objects.Transform(HeelPointId, xform, True)
        HeelPoint = TryCast(doc.Objects.Find(HeelPointId).Geometry, Rhino.Geometry.Point).Location
        toeOffStartId = doc.Objects.Transform(toeOffStartId, xform, True)
        ToeOffStartPoint = TryCast(doc.Objects.Find(toeOffStartId).Geometry, Rhino.Geometry.Point).Location
        toeOffEndId = doc.Objects.Transform(toeOffEndId, xform, True)
        ToeOffEndPoint = TryCast(doc.Objects.Find(toeOffEndId).Geometry, Rhino.Geometry.Point).Location
        ToePointId = doc.Objects.Transform(ToePointId, xform, True)
        ToePoint = TryCast(doc.Objects.Find(ToePointId).Geometry, Rhino.Geometry.Point).Location
        AxisPointId = doc.Objects.Transform(AxisPointId, xform, True)
        AxisPoint = TryCast(doc.Objects.Find(AxisPointId).Geometry, Rhino.Geometry.Point).Location
        ScanId = doc.Objects.Transform(ScanId, xform, True)

        ' All values have been read back into fields, so every helper point is deleted and only
        ' the field values carry the final positions.
        doc.Objects.Delete(medialMarkId, True)
        doc.Objects.Delete(lateralMarkId, True)
        doc.Objects.Delete(MedialPointId, True)
        doc.Objects.Delete(LateralPointId, True)
        doc.Objects.Delete(HeelPointId, True)
        doc.Objects.Delete(ToePointId, True)
        doc.Objects.Delete(AxisPointId, True)
        doc.Objects.Delete(toeOffStartId, True)
        doc.Objects.Delete(toeOffEndId, True)

        ' The copy goes on the layer named in the settings text box, which is created in black if
        ' no layer of that name exists. The copy takes the scan's material from the object. Its id
        ' is stored in ScanCopyId, while ScanId still refers to the original scan.
        scanObject = doc.Objects.Find(ScanId)
        layerName = settings.ScanLayerName.Text
        layerIndex = doc.Layers.Find(layerName, True)
        If layerIndex < 0 Then layerIndex = doc.Layers.Add(layerName, Color.Black)

        scanAttributes = scanObject.Attributes.Duplicate()
        scanAttributes.Name = StringTable.GetString(63198)
        scanAttributes.LayerIndex = layerIndex
        scanAttributes.MaterialIndex = scanObject.Attributes.MaterialIndex
        scanAttributes.MaterialSource = ObjectMaterialSource.MaterialFromObject
        ScanCopyId = doc.Objects.Add(scanObject.Geometry, scanAttributes)
        doc.Views.Redraw()

        ' Writes the copy's name and layer index to the command line.
        RhinoApp.WriteLine(StringTable.GetString(62935) & scanAttributes.Name)
        RhinoApp.WriteLine(StringTable.GetString(62757) & layerIndex)

        ' Point3d is a value type, so these snapshots keep the final positions even when the
        ' working fields are edited later.
        OriginalMedialPoint = New Point3d(MedialPoint)
        OriginalLateralPoint = New Point3d(LateralPoint)
        OriginalInstepPoint = New Point3d(InstepPoint)
        OriginalHeelPoint = New Point3d(HeelPoint)
        OriginalBallPoint = New Point3d(BallPoint)
        OriginalToeOffStartPoint = New Point3d(ToeOffStartPoint)
        OriginalToeOffEndPoint = New Point3d(ToeOffEndPoint)
        OriginalToePoint = New Point3d(ToePoint)
        OriginalAxisPoint = New Point3d(AxisPoint)

        ' Restores the design view framing that was saved under the same string-table name right
        ' after the import.
        namedViewIndex = doc.NamedViews.FindByName(StringTable.GetString(51769))
        doc.NamedViews.Restore(namedViewIndex, PluginState.Instance.DesignView, False)

        RhinoDoc.ActiveDoc.Views.ActiveView.ActiveViewport.ZoomExtents()
        doc.Views.RedrawEnabled = True

        ' The toe-off picks and the second heel pick do not check their results, so only the
        ' earlier landmark cancellations return False.
        Return True
    End Function

#End Region


End Class
