' Builds walls and dimensions in a Rhino document. AddBrepsToDocument adds the given breps as
' named objects and runs a command script over those names. It takes the newest object as its
' result, then removes every object it added. MoveObjectsToLayer adds copies of the objects on one
' layer to another layer, and creates that layer if it is missing. The rest are small geometry
' helpers: rotating a point about an axis, placing a linear dimension in a plane, finding a
' midpoint and averaging vectors component by component.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Partial Friend Module BrepOperations

    ''' <summary>
    ''' The script is the RuntimeText prefix, then each added name after a space, then the end text;
    ''' for two walls it reads prefix, " Bolz_0", " Bolz_1", end text. The result is Nothing when
    ''' the newest object afterwards is one of the added breps.
    ''' </summary>
    Public Function AddBrepsToDocument(ByVal doc As RhinoDoc, ByVal walls As List(Of Brep)) As Brep
        Dim v As Brep = Nothing
        Dim para As ObjectAttributes
        Dim sr As String
        Dim bolted As List(Of Guid)
        Dim walltoadd As Guid
        Dim i As Integer
        bolted = New List(Of Guid)
        sr = RuntimeText.Bolt_Wall
        ' One attributes object is reused; only its Name changes before each AddBrep call.
        para = New ObjectAttributes
        For i = 0 To walls.Count - 1
            para.Name = "Bolz_" & i
            bolted.Add(doc.Objects.AddBrep(walls(i), para))
            sr = CStr(sr) & " " & CStr(para.Name)
        Next
        sr = sr & RuntimeText.Bolt_Wall_End
        RhinoApp.RunScript(sr, False)
        walltoadd = doc.Objects.MostRecentObject().Id
        ' If the script made no new object, MostRecentObject is still one of the added breps, so
        ' joined is False.
        Dim joined As Boolean = Not bolted.Contains(walltoadd)
        Dim wall As Brep = Nothing
        ' The geometry is read here, before the deletes below remove the object.
        If joined Then wall = TryCast(doc.Objects.Find(walltoadd).Geometry, Brep)
        For Each id As Guid In bolted
            doc.Objects.Delete(id, True)
        Next
        If joined Then doc.Objects.Delete(walltoadd, True)
        v = wall
        Return v
    End Function

    Public Sub MoveObjectsToLayer(sprefix As String, activelayer As String)
        Dim doc As RhinoDoc = RhinoDoc.ActiveDoc
        If doc Is Nothing Then Return
        Dim layerIndex As Integer
        Dim targetIndex As Integer
        Dim moved As Integer
        ' A negative index means no layer with that name was found, and the method stops with a
        ' message.
        layerIndex = doc.Layers.Find(sprefix, True)
        If layerIndex < 0 Then
            RhinoApp.WriteLine(RuntimeText.Layer_layer & sprefix)
            Return
        End If
        targetIndex = doc.Layers.Find(activelayer, True)
        If targetIndex < 0 Then
            Dim layer As New Layer()
            layer.Name = activelayer
            targetIndex = doc.Layers.Add(layer)
            If targetIndex < 0 Then
                RhinoApp.WriteLine(RuntimeText.Layer_error_single)
                Return
            End If
        End If
        ' Only active objects, in normal or reference state, are listed; lights and grips are left
        ' out.
        Dim objectEnumeratorSettings As New ObjectEnumeratorSettings()
        objectEnumeratorSettings.ActiveObjects = True
        objectEnumeratorSettings.NormalObjects = True
        objectEnumeratorSettings.ReferenceObjects = True
        objectEnumeratorSettings.IncludeLights = False
        objectEnumeratorSettings.IncludeGrips = False
        Dim rhobjects = doc.Objects.GetObjectList(objectEnumeratorSettings)
        moved = 0
        ' The originals stay on the source layer, and moved counts only copies whose Add returned
        ' a non-empty id.
        For Each rhobject2 As RhinoObject In rhobjects
            If rhobject2.Attributes.LayerIndex = layerIndex Then
                Dim sys As GeometryBase = rhobject2.Geometry.Duplicate()
                If sys IsNot Nothing Then
                    Dim attributes As ObjectAttributes = rhobject2.Attributes.Duplicate()
                    attributes.LayerIndex = targetIndex
                    If doc.Objects.Add(sys, attributes) <> Guid.Empty Then
                        moved += 1
                    End If
                End If
            End If
        Next
        doc.Views.Redraw()
        RhinoApp.WriteLine(RuntimeText.Layer_moved & moved & RuntimeText.append_objects)
    End Sub

    ''' <summary>
    ''' Rotating the line from endPoint to startPoint about endPoint swings its far end, startPoint,
    ''' by angle radians. For example, startPoint (1,0,0), endPoint at the origin, axis Z and angle
    ''' π/2 give (0,1,0).
    ''' </summary>
    Public Function ProjectPointOnCurve(startPoint As Point3d, endPoint As Point3d, axis As Vector3d, angle As Double) As Point3d
        Dim result As Point3d
        Dim line As New Line(endPoint, startPoint)
        Dim curve As NurbsCurve = line.ToNurbsCurve()
        curve.Rotate(angle, axis, endPoint)
        result = curve.PointAtEnd
        Return result
    End Function

    Public Function CreateLinearDimension(pointA As Point3d, pointB As Point3d, normal As Vector3d, offset As Double, direction As Vector3d) As LinearDimension
        Dim u As Double
        Dim v As Double
        ' These vectors are ByVal structure copies, so Unitize does not change the caller's
        ' values.
        normal.Unitize()
        direction.Unitize()
        ' The dimension plane has its origin at pointA, its x-axis along direction, and its y-axis
        ' equal to direction × normal. With direction X, normal Z, pointB (5,0,0) and offset 2,
        ' yAxis is -Y. The points map to (0,0) and (5,0), and the line point (0,-2,0) maps to
        ' (0,2).
        Dim yAxis As Vector3d = Vector3d.CrossProduct(direction, normal)
        yAxis.Unitize()
        Dim plane As New Plane(pointA, direction, yAxis)
        plane.ClosestParameter(pointA, u, v)
        Dim firstPoint As New Point2d(u, v)
        plane.ClosestParameter(pointB, u, v)
        Dim secondPoint As New Point2d(u, v)
        Dim shift As Vector3d = offset * yAxis
        Dim linePoint As Point3d = pointA + shift
        plane.ClosestParameter(linePoint, u, v)
        Dim dimensionPoint As New Point2d(u, v)
        Dim dimension As New LinearDimension(plane, firstPoint, secondPoint, dimensionPoint)
        Return dimension
    End Function

    Public Function LineMidpoint(startPoint As Point3d, endPoint As Point3d) As Point3d
        Dim midpoint As Point3d
        Dim line As New Line(startPoint, endPoint)
        Dim valid As Boolean = line.IsValid
        If valid Then
            ' Half the curve length is used as a parameter, which relies on the line's NURBS
            ' domain running from 0 to its length. An invalid line, such as one with two equal
            ' points, returns the origin.
            midpoint = line.ToNurbsCurve().PointAt(line.ToNurbsCurve().GetLength() / 2.0)
        Else
            midpoint = New Point3d()
        End If
        Return midpoint
    End Function

    Public Function AverageVector(first As Vector3d, second As Vector3d) As Vector3d
        Dim x As Double = (first.X + second.X) / 2.0
        Dim y As Double = (first.Y + second.Y) / 2.0
        Dim z As Double = (first.Z + second.Z) / 2.0
        Dim result As New Vector3d(x, y, z)
        Return result
    End Function

    Public Function AverageVectorMagnitudes(first As Vector3d, second As Vector3d) As Vector3d
        ' Absolute values are averaged here, so (1,-2,0) and (-3,2,0) give (2,2,0), where
        ' AverageVector gives (-1,0,0).
        Dim x As Double = (Math.Abs(first.X) + Math.Abs(second.X)) / 2.0
        Dim y As Double = (Math.Abs(first.Y) + Math.Abs(second.Y)) / 2.0
        Dim z As Double = (Math.Abs(first.Z) + Math.Abs(second.Z)) / 2.0
        Dim result As New Vector3d(x, y, z)
        Return result
    End Function

End Module
