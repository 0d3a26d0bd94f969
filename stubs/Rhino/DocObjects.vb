' Stand-in for the CAD host's API (RhinoCommon), namespaces Rhino.DocObjects and Rhino.DocObjects.Tables:
' document objects, attributes, layers, views and the document's tables, kept in memory.
Imports System.Collections.Specialized
Imports Rhino.Geometry

Namespace Rhino.DocObjects

    <Flags>
    Public Enum ObjectType As UInteger
        None = 0
        Point = 1
        PointSet = 2
        Curve = 4
        Surface = 8
        Brep = &H10
        Mesh = &H20
        Light = &H100
        Annotation = &H200
        InstanceDefinition = &H800
        InstanceReference = &H1000
        TextDot = &H2000
        Grip = &H4000
        Detail = &H8000
        Hatch = &H10000
        MorphControl = &H20000
        SubD = &H40000
        BrepLoop = &H80000
        PolysrfFilter = &H200000
        EdgeFilter = &H400000
        PolyedgeFilter = &H800000
        MeshVertex = &H1000000
        MeshEdge = &H2000000
        MeshFace = &H4000000
        Cage = &H8000000
        Phantom = &H10000000
        ClipPlane = &H20000000
        Extrusion = &H40000000
        AnyObject = &HFFFFFFFFUI
    End Enum

    Public Enum ObjectColorSource
        ColorFromLayer = 0
        ColorFromObject = 1
        ColorFromMaterial = 2
        ColorFromParent = 3
    End Enum

    Public Enum ObjectMaterialSource
        MaterialFromLayer = 0
        MaterialFromObject = 1
        MaterialFromParent = 3
    End Enum

    Public Enum ObjectLinetypeSource
        LinetypeFromLayer = 0
        LinetypeFromObject = 1
        LinetypeFromParent = 3
    End Enum

    <Serializable>
    Public Partial Class ObjectAttributes
        Private _userStrings As New NameValueCollection()

        Public Property Name As String = ""
        Public Property LayerIndex As Integer
        Public Property ObjectColor As System.Drawing.Color = System.Drawing.Color.Black
        Public Property ColorSource As ObjectColorSource = ObjectColorSource.ColorFromLayer
        Public Property Visible As Boolean = True
        Public Property MaterialIndex As Integer = -1
        Public Property MaterialSource As ObjectMaterialSource = ObjectMaterialSource.MaterialFromLayer
        Public Property LinetypeIndex As Integer = -1
        Public Property LinetypeSource As ObjectLinetypeSource = ObjectLinetypeSource.LinetypeFromLayer
        Public Property WireDensity As Integer = 1
        Public Property ObjectId As Guid

        Public Function Duplicate() As ObjectAttributes
            Dim a As ObjectAttributes = DirectCast(MemberwiseClone(), ObjectAttributes)
            a._userStrings = New NameValueCollection(_userStrings)
            Return a
        End Function

        Public Function SetUserString(key As String, value As String) As Boolean
            If String.IsNullOrEmpty(key) Then Return False
            If value Is Nothing Then
                _userStrings.Remove(key)
            Else
                _userStrings(key) = value
            End If
            Return True
        End Function

        Public Function GetUserString(key As String) As String
            Return _userStrings(key)
        End Function

        Public Function DeleteUserString(key As String) As Boolean
            Dim had As Boolean = _userStrings(key) IsNot Nothing
            _userStrings.Remove(key)
            Return had
        End Function

    End Class

    ''' <summary>An object of the document: its id, attributes and geometry.</summary>
    Public Partial Class RhinoObject
        Friend _doc As RhinoDoc
        Friend _geometry As GeometryBase
        Friend _selected As Boolean
        Friend _deleted As Boolean
        Friend _locked As Boolean

        Public Property Attributes As ObjectAttributes = New ObjectAttributes()

        Public ReadOnly Property Id As Guid
            Get
                Return Attributes.ObjectId
            End Get
        End Property

        Public ReadOnly Property Geometry As GeometryBase
            Get
                Return _geometry
            End Get
        End Property

        Public ReadOnly Property Document As RhinoDoc
            Get
                Return _doc
            End Get
        End Property

        Public Property Name As String
            Get
                Return Attributes.Name
            End Get
            Set(value As String)
                Attributes.Name = value
            End Set
        End Property

        Public ReadOnly Property ObjectType As ObjectType
            Get
                Return ObjectTypeOf(_geometry)
            End Get
        End Property

        Public ReadOnly Property IsLocked As Boolean
            Get
                Return _locked
            End Get
        End Property

        Public ReadOnly Property Visible As Boolean
            Get
                Return Attributes.Visible
            End Get
        End Property

        ''' <summary>
        ''' checkSubObjects is not read, and only 0 or 1 ever comes back, whereas Rhino can also
        ''' answer 2 for an object that is selected persistently.
        ''' </summary>
        Public Function IsSelected(checkSubObjects As Boolean) As Integer
            Return If(_selected, 1, 0)
        End Function

        Public Function [Select]([on] As Boolean) As Integer
            If _doc IsNot Nothing Then Return If(_doc.Objects.Select(Id, [on]), 1, 0)
            _selected = [on]
            Return 1
        End Function

        ''' <summary>
        ''' syncHighlight is not read, because this stub keeps no highlight state; Rhino uses it to
        ''' keep the highlight in step with the selection.
        ''' </summary>
        Public Function [Select]([on] As Boolean, syncHighlight As Boolean) As Integer
            Return [Select]([on])
        End Function

        ''' <summary>
        ''' Nothing is highlighted or stored, and True always comes back, whereas Rhino changes the
        ''' object's highlight state.
        ''' </summary>
        Public Function Highlight(enable As Boolean) As Boolean
            Return True
        End Function

        ''' <summary>Attributes changed on this object are kept already; nothing more to commit.</summary>
        Public Function CommitChanges() As Boolean
            Return Not _deleted
        End Function

        Public Function DuplicateGeometry() As GeometryBase
            If _geometry Is Nothing Then Return Nothing
            Return _geometry.Duplicate()
        End Function

        ''' <summary>The kind of object a geometry makes, found from its class and base classes by name.</summary>
        Friend Shared Function ObjectTypeOf(g As Object) As ObjectType
            If g Is Nothing Then Return ObjectType.None
            Dim t As Type = g.GetType()
            While t IsNot Nothing
                Select Case t.Name
                    Case "Point" : Return ObjectType.Point
                    Case "PointCloud" : Return ObjectType.PointSet
                    Case "Curve" : Return ObjectType.Curve
                    Case "Extrusion" : Return ObjectType.Extrusion
                    Case "Surface" : Return ObjectType.Surface
                    Case "Brep" : Return ObjectType.Brep
                    Case "Mesh" : Return ObjectType.Mesh
                    Case "SubD" : Return ObjectType.SubD
                    Case "ClippingPlaneSurface" : Return ObjectType.ClipPlane
                    Case "TextDot" : Return ObjectType.TextDot
                    Case "AnnotationBase", "TextEntity", "LinearDimension", "AngularDimension", "RadialDimension" : Return ObjectType.Annotation
                End Select
                t = t.BaseType
            End While
            Return ObjectType.None
        End Function

        ''' <summary>Makes the document object of the right class for a geometry.</summary>
        Friend Shared Function Create(g As GeometryBase) As RhinoObject
            Dim o As RhinoObject
            Select Case If(g Is Nothing, "", g.GetType().Name)
                Case "LinearDimension" : o = New LinearDimensionObject()
                Case "AngularDimension" : o = New AngularDimensionObject()
                Case "RadialDimension" : o = New RadialDimensionObject()
                Case Else
                    Select Case ObjectTypeOf(g)
                        Case ObjectType.Point : o = New PointObject()
                        Case ObjectType.Curve : o = New CurveObject()
                        Case ObjectType.Brep, ObjectType.Surface, ObjectType.Extrusion : o = New BrepObject()
                        Case ObjectType.Mesh : o = New MeshObject()
                        Case ObjectType.SubD : o = New SubDObject()
                        Case Else : o = New RhinoObject()
                    End Select
            End Select
            o._geometry = g
            Return o
        End Function
    End Class

    Public Class PointObject
        Inherits RhinoObject
    End Class

    Public Class CurveObject
        Inherits RhinoObject
        Public ReadOnly Property CurveGeometry As Curve
            Get
                Return TryCast(Geometry, Curve)
            End Get
        End Property
    End Class

    Public Class BrepObject
        Inherits RhinoObject
    End Class

    Public Class MeshObject
        Inherits RhinoObject
    End Class

    Public Class SubDObject
        Inherits RhinoObject
    End Class

    ''' <summary>A grip of an object. The stand-in shows no grips, so none is ever made.</summary>
    Public Partial Class GripObject
        Inherits RhinoObject
    End Class

    Public Class DimensionObject
        Inherits RhinoObject
    End Class

    Public Class LinearDimensionObject
        Inherits DimensionObject
        Public ReadOnly Property LinearDimensionGeometry As LinearDimension
            Get
                Return TryCast(Geometry, LinearDimension)
            End Get
        End Property
    End Class

    Public Class AngularDimensionObject
        Inherits DimensionObject
        Public ReadOnly Property AngularDimensionGeometry As AngularDimension
            Get
                Return TryCast(Geometry, AngularDimension)
            End Get
        End Property
    End Class

    Public Class RadialDimensionObject
        Inherits DimensionObject
        Public ReadOnly Property RadialDimensionGeometry As RadialDimension
            Get
                Return TryCast(Geometry, RadialDimension)
            End Get
        End Property
    End Class

    Public Class RhinoObjectSelectionEventArgs
        Inherits EventArgs
        Public Sub New(doc As RhinoDoc, objs As RhinoObject(), selected As Boolean)
            Document = doc
            Selection = objs
            Me.Selected = selected
        End Sub
        Public ReadOnly Property Document As RhinoDoc
        Public ReadOnly Property Selected As Boolean
        Public ReadOnly Property Selection As RhinoObject()
    End Class

    ''' <summary>A reference to a document object by id.</summary>
    Public Partial Class ObjRef
        Private ReadOnly _object As RhinoObject

        Public Sub New(rhinoObject As RhinoObject)
            _object = rhinoObject
            ObjectId = rhinoObject.Id
        End Sub

        Public Sub New(id As Guid)
            ObjectId = id
            If RhinoDoc.ActiveDoc IsNot Nothing Then _object = RhinoDoc.ActiveDoc.Objects.FindId(id)
        End Sub

        Public ReadOnly Property ObjectId As Guid

        Public Function [Object]() As RhinoObject
            Return _object
        End Function

        Public Function Geometry() As GeometryBase
            Return If(_object Is Nothing, Nothing, _object.Geometry)
        End Function

        Public Function Curve() As Curve
            Return TryCast(Geometry(), Curve)
        End Function

        Public Function Brep() As Brep
            Return TryCast(Geometry(), Brep)
        End Function

        Public Function Mesh() As Mesh
            Return TryCast(Geometry(), Mesh)
        End Function

        Public Function Point() As Rhino.Geometry.Point
            Return TryCast(Geometry(), Rhino.Geometry.Point)
        End Function

        Public Function Surface() As Surface
            Return TryCast(Geometry(), Surface)
        End Function
    End Class

    Public Class ObjectEnumeratorSettings
        Public Property NormalObjects As Boolean = True
        Public Property LockedObjects As Boolean = True
        Public Property HiddenObjects As Boolean
        Public Property IncludeLights As Boolean
        Public Property IncludeGrips As Boolean
        Public Property NameFilter As String
        Public Property ObjectTypeFilter As ObjectType = ObjectType.AnyObject
        Public Property ActiveObjects As Boolean = True
        Public Property ReferenceObjects As Boolean
    End Class

    <Serializable>
    Public Partial Class Layer
        Public Sub New()
        End Sub
        Public Property Name As String = ""
        Public Property Index As Integer = -1
        Public Property Id As Guid
        Public Property Color As System.Drawing.Color = System.Drawing.Color.Black
        Public Property IsVisible As Boolean = True
        Public Property IsDeleted As Boolean
        Public Property IsLocked As Boolean
        ''' <summary>
        ''' Layers in this stub have no parent layer, so the full path is always just the name,
        ''' whereas Rhino joins parent and child names with "::".
        ''' </summary>
        Public ReadOnly Property FullPath As String
            Get
                Return Name
            End Get
        End Property

        ''' <summary>The layer table holds this very object, so changes made to it are kept already.</summary>
        Public Function CommitChanges() As Boolean
            Return Not IsDeleted
        End Function
    End Class

    Public Partial Class Linetype
        Public Property Name As String = ""
        Public Property Index As Integer = -1
    End Class

    Public Partial Class DimensionStyle
        Public Property Name As String = ""
        Public Property Index As Integer = -1
        Public Property Id As Guid = Guid.NewGuid()
    End Class

    ''' <summary>A named view: its name and the viewport's camera when it was saved.</summary>
    Public Partial Class ViewInfo
        Public Property Name As String = ""
        Public Property Viewport As Display.ViewportInfo
    End Class

End Namespace

Namespace Rhino.DocObjects.Tables

    ''' <summary>The document's objects, kept in the order they were added.</summary>
    Public Partial Class ObjectTable
        Implements IEnumerable(Of RhinoObject)

        Private ReadOnly _doc As RhinoDoc
        Private ReadOnly _objects As New List(Of RhinoObject)

        Friend Sub New(doc As RhinoDoc)
            _doc = doc
        End Sub

        Public ReadOnly Property Document As RhinoDoc
            Get
                Return _doc
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _objects.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of RhinoObject) Implements IEnumerable(Of RhinoObject).GetEnumerator
            Return _objects.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Function Add(geometry As GeometryBase) As Guid
            Return Add(geometry, Nothing)
        End Function

        ''' <summary>Adds a geometry with a copy of the attributes and a new id.</summary>
        Public Function Add(geometry As GeometryBase, attributes As ObjectAttributes) As Guid
            If geometry Is Nothing Then Return Guid.Empty
            Return AddRhinoObject(RhinoObject.Create(geometry), attributes)
        End Function

        Private Function AddRhinoObject(o As RhinoObject, attributes As ObjectAttributes) As Guid
            o.Attributes = If(attributes Is Nothing, New ObjectAttributes(), attributes.Duplicate())
            If o.Attributes.ObjectId = Guid.Empty OrElse FindId(o.Attributes.ObjectId) IsNot Nothing Then o.Attributes.ObjectId = Guid.NewGuid()
            o._doc = _doc
            _objects.Add(o)
            _doc.Modified = True
            Return o.Id
        End Function

        Public Function AddCurve(curve As Curve) As Guid
            Return Add(curve, Nothing)
        End Function

        Public Function AddCurve(curve As Curve, attributes As ObjectAttributes) As Guid
            Return Add(curve, attributes)
        End Function

        Public Function AddBrep(brep As Brep) As Guid
            Return Add(brep, Nothing)
        End Function

        Public Function AddBrep(brep As Brep, attributes As ObjectAttributes) As Guid
            Return Add(brep, attributes)
        End Function

        Public Function AddMesh(mesh As Mesh) As Guid
            Return Add(mesh, Nothing)
        End Function

        Public Function AddMesh(mesh As Mesh, attributes As ObjectAttributes) As Guid
            Return Add(mesh, attributes)
        End Function

        Public Function AddSubD(subD As SubD) As Guid
            Return Add(subD, Nothing)
        End Function

        Public Function AddSubD(subD As SubD, attributes As ObjectAttributes) As Guid
            Return Add(subD, attributes)
        End Function

        Public Function AddSurface(surface As Surface) As Guid
            Return Add(surface, Nothing)
        End Function

        Public Function AddSurface(surface As Surface, attributes As ObjectAttributes) As Guid
            Return Add(surface, attributes)
        End Function

        Public Function AddPoint(point As Point3d) As Guid
            Return Add(New Rhino.Geometry.Point(point), Nothing)
        End Function

        Public Function AddPoint(point As Point3d, attributes As ObjectAttributes) As Guid
            Return Add(New Rhino.Geometry.Point(point), attributes)
        End Function

        Public Function AddPoint(x As Double, y As Double, z As Double) As Guid
            Return AddPoint(New Point3d(x, y, z))
        End Function

        Public Function AddLine(from As Point3d, [to] As Point3d) As Guid
            Return Add(New LineCurve(from, [to]), Nothing)
        End Function

        Public Function AddLine(line As Line) As Guid
            Return Add(New LineCurve(line), Nothing)
        End Function

        Public Function AddLine(line As Line, attributes As ObjectAttributes) As Guid
            Return Add(New LineCurve(line), attributes)
        End Function

        Public Function AddPolyline(points As IEnumerable(Of Point3d)) As Guid
            Return Add(New PolylineCurve(points), Nothing)
        End Function

        Public Function AddPolyline(points As IEnumerable(Of Point3d), attributes As ObjectAttributes) As Guid
            Return Add(New PolylineCurve(points), attributes)
        End Function

        Public Function AddLinearDimension(dimension As LinearDimension) As Guid
            Return Add(dimension, Nothing)
        End Function

        Public Function AddLinearDimension(dimension As LinearDimension, attributes As ObjectAttributes) As Guid
            Return Add(dimension, attributes)
        End Function

        Public Function AddRadialDimension(dimension As RadialDimension) As Guid
            Return Add(dimension, Nothing)
        End Function

        Public Function AddRadialDimension(dimension As RadialDimension, attributes As ObjectAttributes) As Guid
            Return Add(dimension, attributes)
        End Function

        Public Function AddAngularDimension(dimension As AngularDimension) As Guid
            Return Add(dimension, Nothing)
        End Function

        Public Function AddAngularDimension(dimension As AngularDimension, attributes As ObjectAttributes) As Guid
            Return Add(dimension, attributes)
        End Function

        ''' <summary>Adds an object made by the plug-in itself; one already in a document is added as a copy of its geometry.</summary>
        Public Function AddObject(rhinoObject As RhinoObject, attributes As ObjectAttributes) As Guid
            If rhinoObject Is Nothing Then Return Guid.Empty
            If rhinoObject._doc IsNot Nothing Then Return Add(rhinoObject.DuplicateGeometry(), attributes)
            Return AddRhinoObject(rhinoObject, attributes)
        End Function

        ''' <summary>Adds text (the stand-in keeps the text and its plane; height and font are not kept).</summary>
        Public Function AddText(text As String, plane As Plane, height As Double, fontName As String, bold As Boolean, italic As Boolean) As Guid
            Dim t As New TextEntity()
            t.Text = text
            t.Plane = plane
            Return Add(t, Nothing)
        End Function

        ''' <summary>
        ''' clippedViewportId is not read, so the plane is added only as a surface and clips no
        ''' viewport, whereas Rhino makes it clip the viewport with that id.
        ''' </summary>
        Public Function AddClippingPlane(plane As Plane, uMagnitude As Double, vMagnitude As Double, clippedViewportId As Guid) As Guid
            Return Add(New ClippingPlaneSurface(plane, uMagnitude, vMagnitude), Nothing)
        End Function

        ''' <summary>Adds a picture frame: a plane surface of the image's size (the image itself is not shown).</summary>
        Public Function AddPictureFrame(plane As Plane, texturePath As String, asMesh As Boolean, width As Double, height As Double, selfIlluminate As Boolean, embedBitmap As Boolean) As Guid
            Return Add(New PlaneSurface(plane, New Interval(0, width), New Interval(0, height)), Nothing)
        End Function

        Public Function Find(objectId As Guid) As RhinoObject
            Return FindId(objectId)
        End Function

        Public Function FindId(objectId As Guid) As RhinoObject
            For Each o As RhinoObject In _objects
                If o.Id = objectId Then Return o
            Next
            Return Nothing
        End Function

        Public Function FindGeometry(objectId As Guid) As GeometryBase
            Dim o As RhinoObject = FindId(objectId)
            Return If(o Is Nothing, Nothing, o.Geometry)
        End Function

        Public Function MostRecentObject() As RhinoObject
            Return _objects.LastOrDefault()
        End Function

        ''' <summary>
        ''' quiet is not read. A deleted object leaves the list for good and this stub keeps no undo
        ''' record, whereas Rhino can bring a deleted object back through undo.
        ''' </summary>
        Public Function Delete(objectId As Guid, quiet As Boolean) As Boolean
            Dim o As RhinoObject = FindId(objectId)
            If o Is Nothing Then Return False
            Dim l As Layer = _doc.Layers.FindIndex(o.Attributes.LayerIndex)
            If o._locked OrElse Not o.Visible OrElse (l IsNot Nothing AndAlso (l.IsLocked OrElse Not l.IsVisible)) Then Return False
            _objects.Remove(o)
            o._deleted = True
            o._selected = False
            _doc.Modified = True
            Return True
        End Function

        Public Function Delete(obj As RhinoObject, quiet As Boolean) As Boolean
            If obj Is Nothing Then Return False
            Return Delete(obj.Id, quiet)
        End Function

        Public Function Delete(objref As ObjRef, quiet As Boolean) As Boolean
            If objref Is Nothing Then Return False
            Return Delete(objref.ObjectId, quiet)
        End Function

        Public Function Delete(objectIds As IEnumerable(Of Guid), quiet As Boolean) As Integer
            Dim n As Integer = 0
            For Each id As Guid In objectIds.ToList()
                If Delete(id, quiet) Then n += 1
            Next
            Return n
        End Function

        ''' <summary>Puts a new geometry in place of an object's; id and attributes stay.</summary>
        Public Function Replace(objectId As Guid, geometry As GeometryBase) As Boolean
            Dim i As Integer = _objects.FindIndex(Function(o) o.Id = objectId)
            If i < 0 OrElse geometry Is Nothing Then Return False
            Dim old As RhinoObject = _objects(i)
            Dim n As RhinoObject = RhinoObject.Create(geometry)
            n.Attributes = old.Attributes
            n._doc = _doc
            n._locked = old._locked
            n._selected = old._selected
            _objects(i) = n
            old._deleted = True
            _doc.Modified = True
            Return True
        End Function

        Public Function Replace(objref As ObjRef, geometry As GeometryBase) As Boolean
            Return Replace(objref.ObjectId, geometry)
        End Function

        Public Function Replace(objectId As Guid, point As Point3d) As Boolean
            Return Replace(objectId, New Rhino.Geometry.Point(point))
        End Function

        Public Function Replace(objectId As Guid, line As Line) As Boolean
            Return Replace(objectId, New LineCurve(line))
        End Function

        ''' <summary>Transforms a copy of the object's geometry; with deleteOriginal the copy takes the object's place and id, else it is added as a new object.</summary>
        Public Function Transform(objectId As Guid, xform As Rhino.Geometry.Transform, deleteOriginal As Boolean) As Guid
            Dim o As RhinoObject = FindId(objectId)
            If o Is Nothing OrElse o.Geometry Is Nothing Then Return Guid.Empty
            Dim l As Layer = _doc.Layers.FindIndex(o.Attributes.LayerIndex)
            If o._locked OrElse (l IsNot Nothing AndAlso l.IsLocked) Then Return Guid.Empty
            Dim g As GeometryBase = o.Geometry.Duplicate()
            If Not g.Transform(xform) Then Return Guid.Empty
            If deleteOriginal Then
                If Not Replace(objectId, g) Then Return Guid.Empty
                Return objectId
            End If
            Dim a As ObjectAttributes = o.Attributes.Duplicate()
            a.ObjectId = Guid.Empty
            Return Add(g, a)
        End Function

        Public Function Transform(obj As RhinoObject, xform As Rhino.Geometry.Transform, deleteOriginal As Boolean) As Guid
            Return Transform(obj.Id, xform, deleteOriginal)
        End Function

        Public Function Transform(objref As ObjRef, xform As Rhino.Geometry.Transform, deleteOriginal As Boolean) As Guid
            Return Transform(objref.ObjectId, xform, deleteOriginal)
        End Function

        Public Function ModifyAttributes(objectId As Guid, newAttributes As ObjectAttributes, quiet As Boolean) As Boolean
            Dim o As RhinoObject = FindId(objectId)
            If o Is Nothing OrElse newAttributes Is Nothing Then Return False
            Dim a As ObjectAttributes = newAttributes.Duplicate()
            a.ObjectId = o.Id
            o.Attributes = a
            Return True
        End Function

        Public Function ModifyAttributes(obj As RhinoObject, newAttributes As ObjectAttributes, quiet As Boolean) As Boolean
            Return ModifyAttributes(obj.Id, newAttributes, quiet)
        End Function

        Public Function ModifyAttributes(objref As ObjRef, newAttributes As ObjectAttributes, quiet As Boolean) As Boolean
            Return ModifyAttributes(objref.ObjectId, newAttributes, quiet)
        End Function

        ''' <summary>
        ''' ignoreLayerMode is not read, so only the object's own Visible attribute changes.
        ''' </summary>
        Public Function Hide(objectId As Guid, ignoreLayerMode As Boolean) As Boolean
            Dim o As RhinoObject = FindId(objectId)
            If o Is Nothing Then Return False
            o.Attributes.Visible = False
            o._selected = False
            Return True
        End Function

        Public Function Hide(obj As RhinoObject, ignoreLayerMode As Boolean) As Boolean
            Return obj IsNot Nothing AndAlso Hide(obj.Id, ignoreLayerMode)
        End Function

        Public Function Show(objectId As Guid, ignoreLayerMode As Boolean) As Boolean
            Dim o As RhinoObject = FindId(objectId)
            If o Is Nothing Then Return False
            o.Attributes.Visible = True
            Return True
        End Function

        Public Function Show(obj As RhinoObject, ignoreLayerMode As Boolean) As Boolean
            Return obj IsNot Nothing AndAlso Show(obj.Id, ignoreLayerMode)
        End Function

        Public Function [Select](objectId As Guid) As Boolean
            Return [Select](objectId, True)
        End Function

        ''' <summary>Selects or unselects a visible object and raises the document's selection event.</summary>
        Public Function [Select](objectId As Guid, selected As Boolean) As Boolean
            Dim o As RhinoObject = FindId(objectId)
            If o Is Nothing OrElse (selected AndAlso Not o.Visible) Then Return False
            o._selected = selected
            _doc.OnSelectObjects(New RhinoObject() {o}, selected)
            Return True
        End Function

        Public Function UnselectAll() As Integer
            Return UnselectAll(False)
        End Function

        ''' <summary>
        ''' ignorePersistentSelections is not read, and every selected object is unselected, because
        ''' this stub has no persistent selection.
        ''' </summary>
        Public Function UnselectAll(ignorePersistentSelections As Boolean) As Integer
            Dim sel As RhinoObject() = _objects.Where(Function(o) o._selected).ToArray()
            For Each o As RhinoObject In sel
                o._selected = False
            Next
            If sel.Length > 0 Then _doc.OnSelectObjects(sel, False)
            Return sel.Length
        End Function

        ''' <summary>
        ''' includeLights and includeGrips are not read, and every selected object comes back,
        ''' because this stub makes no lights and no grips.
        ''' </summary>
        Public Function GetSelectedObjects(includeLights As Boolean, includeGrips As Boolean) As IEnumerable(Of RhinoObject)
            Return _objects.Where(Function(o) o._selected).ToList()
        End Function

        Public Function GetObjectList(typeFilter As ObjectType) As IEnumerable(Of RhinoObject)
            Dim s As New ObjectEnumeratorSettings()
            s.ObjectTypeFilter = typeFilter
            Return GetObjectList(s)
        End Function

        Public Function GetObjectList(typeFilter As Type) As IEnumerable(Of RhinoObject)
            Return _objects.Where(Function(o) typeFilter.IsInstanceOfType(o) OrElse typeFilter.IsInstanceOfType(o.Geometry)).ToList()
        End Function

        ''' <summary>
        ''' IncludeLights, IncludeGrips, ActiveObjects and ReferenceObjects are not read here,
        ''' unlike Rhino, which filters on them. The name filter is matched with Visual Basic's Like
        ''' operator, so *, ?, # and [ ] act as wildcards.
        ''' </summary>
        Public Function GetObjectList(settings As ObjectEnumeratorSettings) As IEnumerable(Of RhinoObject)
            Dim r As New List(Of RhinoObject)
            For Each o As RhinoObject In _objects
                Dim l As Layer = _doc.Layers.FindIndex(o.Attributes.LayerIndex)
                Dim hidden As Boolean = Not o.Visible OrElse (l IsNot Nothing AndAlso Not l.IsVisible)
                Dim locked As Boolean = o._locked OrElse (l IsNot Nothing AndAlso l.IsLocked)
                If hidden AndAlso Not settings.HiddenObjects Then Continue For
                If locked AndAlso Not settings.LockedObjects Then Continue For
                If Not hidden AndAlso Not locked AndAlso Not settings.NormalObjects Then Continue For
                If (o.ObjectType And settings.ObjectTypeFilter) = 0 AndAlso settings.ObjectTypeFilter <> ObjectType.AnyObject Then Continue For
                If Not String.IsNullOrEmpty(settings.NameFilter) AndAlso Not (o.Name Like settings.NameFilter) Then Continue For
                r.Add(o)
            Next
            Return r
        End Function
    End Class

    Public Partial Class LayerTable
        Implements IEnumerable(Of Layer)

        Private ReadOnly _doc As RhinoDoc
        Private ReadOnly _layers As New List(Of Layer)

        Friend Sub New(doc As RhinoDoc)
            _doc = doc
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _layers.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Layer
            Get
                Return If(index >= 0 AndAlso index < _layers.Count, _layers(index), CurrentLayer)
            End Get
        End Property

        Public Property CurrentLayerIndex As Integer

        Public ReadOnly Property CurrentLayer As Layer
            Get
                ' A Rhino document always has a current layer, but this table starts empty.
                ' CurrentLayer is therefore Nothing until a layer has been added at
                ' CurrentLayerIndex, which is 0 by default.
                Return If(CurrentLayerIndex < _layers.Count, _layers(CurrentLayerIndex), Nothing)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Layer) Implements IEnumerable(Of Layer).GetEnumerator
            Return _layers.Where(Function(l) Not l.IsDeleted).ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>Adds a copy of the layer; a name already in use gives -1.</summary>
        Public Function Add(layer As Layer) As Integer
            If layer Is Nothing OrElse String.IsNullOrEmpty(layer.Name) OrElse Find(layer.Name, True) >= 0 Then Return -1
            Dim l As New Layer()
            l.Name = layer.Name
            l.Color = layer.Color
            l.IsVisible = layer.IsVisible
            l.IsLocked = layer.IsLocked
            l.Id = If(layer.Id = Guid.Empty, Guid.NewGuid(), layer.Id)
            l.Index = _layers.Count
            _layers.Add(l)
            Return l.Index
        End Function

        Public Function Add(layerName As String, layerColor As System.Drawing.Color) As Integer
            Dim l As New Layer()
            l.Name = layerName
            l.Color = layerColor
            Return Add(l)
        End Function

        Public Function Find(layerName As String, ignoreDeletedLayers As Boolean) As Integer
            For Each l As Layer In _layers
                If String.Equals(l.Name, layerName, StringComparison.OrdinalIgnoreCase) AndAlso Not (ignoreDeletedLayers AndAlso l.IsDeleted) Then Return l.Index
            Next
            Return -1
        End Function

        Public Function FindName(layerName As String) As Layer
            Dim i As Integer = Find(layerName, True)
            Return If(i < 0, Nothing, _layers(i))
        End Function

        Public Function FindIndex(index As Integer) As Layer
            Return If(index >= 0 AndAlso index < _layers.Count, _layers(index), Nothing)
        End Function

        Public Function Delete(layerIndex As Integer, quiet As Boolean) As Boolean
            If layerIndex < 0 OrElse layerIndex >= _layers.Count OrElse layerIndex = CurrentLayerIndex Then Return False
            _layers(layerIndex).IsDeleted = True
            Return True
        End Function
    End Class

    ''' <summary>The document's linetypes; index -1 is the built-in Continuous.</summary>
    Public Partial Class LinetypeTable
        Implements IEnumerable(Of Linetype)

        Private ReadOnly _linetypes As New List(Of Linetype)

        Friend Sub New()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _linetypes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Linetype
            Get
                If index < 0 OrElse index >= _linetypes.Count Then Return New Linetype() With {.Name = "Continuous", .Index = -1}
                Return _linetypes(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Linetype) Implements IEnumerable(Of Linetype).GetEnumerator
            Return _linetypes.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Function Add(linetype As Linetype) As Integer
            If linetype Is Nothing OrElse String.IsNullOrEmpty(linetype.Name) OrElse FindName(linetype.Name) IsNot Nothing Then Return -1
            Dim l As New Linetype() With {.Name = linetype.Name, .Index = _linetypes.Count}
            _linetypes.Add(l)
            Return l.Index
        End Function

        Public Function FindName(name As String) As Linetype
            Return _linetypes.FirstOrDefault(Function(l) String.Equals(l.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    ''' <summary>The document's dimension styles: one default style, current.</summary>
    Public Partial Class DimStyleTable
        Private ReadOnly _styles As New List(Of DimensionStyle)

        Friend Sub New()
            _styles.Add(New DimensionStyle() With {.Name = "Default", .Index = 0})
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _styles.Count
            End Get
        End Property

        Public Property CurrentIndex As Integer

        Public ReadOnly Property Current As DimensionStyle
            Get
                Return _styles(CurrentIndex)
            End Get
        End Property
    End Class

    ''' <summary>The document's user strings (key, value).</summary>
    Public Partial Class StringTable
        Private ReadOnly _strings As New NameValueCollection()

        Friend Sub New()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _strings.Count
            End Get
        End Property

        Public Function SetString(key As String, value As String) As String
            Dim old As String = _strings(key)
            _strings(key) = value
            Return old
        End Function

        Public Function SetString(section As String, entry As String, value As String) As String
            Return SetString(section & "\" & entry, value)
        End Function

        Public Function GetValue(key As String) As String
            Return _strings(key)
        End Function

        Public Function GetValue(section As String, entry As String) As String
            Return _strings(section & "\" & entry)
        End Function

        Public Function GetKey(i As Integer) As String
            Return _strings.GetKey(i)
        End Function

        Public Function GetValue(i As Integer) As String
            Return _strings(i)
        End Function

        Public Sub Delete(key As String)
            _strings.Remove(key)
        End Sub
    End Class

    ''' <summary>The document's named views.</summary>
    Public Partial Class NamedViewTable
        Implements IEnumerable(Of ViewInfo)

        Private ReadOnly _doc As RhinoDoc
        Private ReadOnly _views As New List(Of ViewInfo)

        Friend Sub New(doc As RhinoDoc)
            _doc = doc
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _views.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As ViewInfo
            Get
                Return _views(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ViewInfo) Implements IEnumerable(Of ViewInfo).GetEnumerator
            Return _views.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>Saves the camera of the viewport with that id under a name (a name in use is replaced).</summary>
        Public Function Add(name As String, viewportId As Guid) As Integer
            Dim vp As Display.RhinoViewport = _doc.Views.FindViewport(viewportId)
            If vp Is Nothing OrElse String.IsNullOrEmpty(name) Then Return -1
            Dim v As New ViewInfo()
            v.Name = name
            v.Viewport = New Display.ViewportInfo(vp)
            Dim i As Integer = FindByName(name)
            If i >= 0 Then
                _views(i) = v
                Return i
            End If
            _views.Add(v)
            Return _views.Count - 1
        End Function

        Public Function FindByName(name As String) As Integer
            Return _views.FindIndex(Function(v) String.Equals(v.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>
        ''' backgroundAnimation is not read, so the saved camera is applied at once rather than
        ''' animated as Rhino can do.
        ''' </summary>
        Public Function Restore(index As Integer, viewport As Display.RhinoViewport, backgroundAnimation As Boolean) As Boolean
            If index < 0 OrElse index >= _views.Count OrElse viewport Is Nothing Then Return False
            _views(index).Viewport.ApplyTo(viewport)
            Return True
        End Function

        Public Function Restore(index As Integer, view As Display.RhinoView, backgroundAnimation As Boolean) As Boolean
            Return view IsNot Nothing AndAlso Restore(index, view.ActiveViewport, backgroundAnimation)
        End Function

        Public Function Delete(index As Integer) As Boolean
            If index < 0 OrElse index >= _views.Count Then Return False
            _views.RemoveAt(index)
            Return True
        End Function
    End Class

    ''' <summary>The document's views: the four standard ones, Perspective active.</summary>
    Public Partial Class ViewTable
        Implements IEnumerable(Of Display.RhinoView)

        Private ReadOnly _doc As RhinoDoc
        Private ReadOnly _views As New List(Of Display.RhinoView)
        Private _active As Display.RhinoView

        Friend Sub New(doc As RhinoDoc)
            _doc = doc
            For Each n As String In New String() {"Top", "Front", "Right", "Perspective"}
                _views.Add(New Display.RhinoView(doc, n))
            Next
            _active = _views(3)
        End Sub

        Public Property RedrawEnabled As Boolean = True

        Public Property ActiveView As Display.RhinoView
            Get
                Return _active
            End Get
            Set(value As Display.RhinoView)
                If value IsNot Nothing Then _active = value
            End Set
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Display.RhinoView) Implements IEnumerable(Of Display.RhinoView).GetEnumerator
            Return _views.ToList().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' <summary>
        ''' compareCaptions is not read, so only the name of each view's active viewport is
        ''' compared, ignoring case.
        ''' </summary>
        Public Function Find(mainViewportName As String, compareCaptions As Boolean) As Display.RhinoView
            Return _views.FirstOrDefault(Function(v) String.Equals(v.ActiveViewport.Name, mainViewportName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function Find(mainViewportId As Guid) As Display.RhinoView
            Return _views.FirstOrDefault(Function(v) v.ActiveViewportID = mainViewportId)
        End Function

        Friend Function FindViewport(viewportId As Guid) As Display.RhinoViewport
            Dim v As Display.RhinoView = Find(viewportId)
            Return If(v Is Nothing, Nothing, v.ActiveViewport)
        End Function

        ''' <summary>Redraws: with redraw enabled, the enabled display conduits draw into the active view.</summary>
        Public Sub Redraw()
            If RedrawEnabled Then Display.DisplayConduit.DrawAll(_doc, _active)
        End Sub
    End Class

End Namespace
