Imports Rhino.Geometry
Imports BrariRex.BrariRex
Imports Ops = BrariRex.BrepOperations

' The solid operations the commands share (BrepOperations), called as the commands call them
' after their licence check.
<Collection("UI")>
Public Class BrepTests

    ''' <summary>
    ''' Loads the host session for the plug-in's assembly and hands back its document, so each test
    ''' that needs a document starts from the session's current one.
    ''' </summary>
    Private Shared Function Doc() As Rhino.RhinoDoc
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location).Doc
    End Function

    <Fact>
    Public Sub LicensedObjectIsRefusedForAnUnlistedEdition()
        ' Called only so the host session is loaded before the plug-in's edition is set; the
        ' returned document goes unused.
        Doc()
        BrariRexPlugIn.Instance.LicenceType = "Trial"
        Assert.False(Ops.ValidateLicensedObject("Orthotic"))
    End Sub

    <Fact>
    Public Sub MeasurementsParse()
        ' An empty string falls back to the given default (7.0) or to 0 for a whole number, and
        ' "2.5" yields 2, so the fraction is not rounded up.
        Assert.Equal(7.0, Ops.ParseNumberOrDefault("", 7.0))
        Assert.Equal(0, Ops.ParseIntegerValue(""))
        Assert.Equal(2, Ops.ParseIntegerValue("2.5"))
        Assert.Throws(Of InvalidCastException)(Function() Ops.ParseMeasurement("abc"))
    End Sub

    <Fact>
    Public Sub VectorsAndPoints()
        ' Each component is the mean of the two magnitudes: (2+2)/2 = 2, (4+0)/2 = 2, (0+6)/2 = 3;
        ' the plain average below keeps the signs, giving (0, 2, -3).
        Assert.Equal(New Vector3d(2, 2, 3), Ops.AverageVectorMagnitudes(New Vector3d(-2, 4, 0), New Vector3d(2, 0, -6)))
        Assert.Equal(New Vector3d(0, 2, -3), Ops.AverageVector(New Vector3d(-2, 4, 0), New Vector3d(2, 0, -6)))
        Assert.Equal(New Point3d(2, 0, 0), Ops.LineMidpoint(Point3d.Origin, New Point3d(4, 0, 0)))
        ' Two coincident points give the origin rather than their shared location (1, 1, 1).
        Assert.Equal(Point3d.Origin, Ops.LineMidpoint(New Point3d(1, 1, 1), New Point3d(1, 1, 1)))
        ' 1*4 + 2*5 + 3*6 = 32.
        Assert.Equal(32.0, Ops.DotProduct(New Vector3d(1, 2, 3), New Vector3d(4, 5, 6)))
        ' Rotating (1, 0, 0) a quarter turn about the Z axis through the origin lands on (0, 1,
        ' 0).
        Dim p As Point3d = Ops.ProjectPointOnCurve(New Point3d(1, 0, 0), Point3d.Origin, Vector3d.ZAxis, Math.PI / 2)
        Assert.True(p.IsValid AndAlso p.DistanceTo(New Point3d(0, 1, 0)) < 0.000001)
    End Sub

    <Fact>
    Public Sub LinearDimensionSitsOffsetFromItsPoints()
        ' The dimension plane's y axis is X cross Z = (0, -1, 0), so the plane point (0, 2) sits
        ' at world (0, -2, 0).
        Dim d As LinearDimension = Ops.CreateLinearDimension(Point3d.Origin, New Point3d(10, 0, 0), Vector3d.ZAxis, 2, Vector3d.XAxis)
        Assert.Equal(10.0, d.NumericValue, 6)
        Assert.Equal(New Point2d(0, 2), d.DimensionLinePoint)
        ' The offset runs along direction x normal.
        Assert.True(d.Plane.PointAt(0, 2).DistanceTo(New Point3d(0, -2, 0)) < 0.000001)
    End Sub

    ''' <summary>A flat grid of uCount by vCount points spanning uLength along X and vLength along Y.</summary>
    Private Shared Function Grid(uCount As Integer, vCount As Integer, uLength As Double, vLength As Double) As NurbsSurface
        Dim pts As New List(Of Point3d)
        ' Points go in u-major order, all of one row's v points per i, and both counts must be at
        ' least 2 or the spacing divides by zero.
        For i As Integer = 0 To uCount - 1
            For j As Integer = 0 To vCount - 1
                pts.Add(New Point3d(uLength * i / (uCount - 1), vLength * j / (vCount - 1), 0))
            Next
        Next
        ' Degree 1 both ways makes the surface pass through every grid point.
        Return NurbsSurface.CreateFromPoints(pts, uCount, vCount, 1, 1)
    End Function

    <Fact>
    Public Sub ScaledRatioRulesAndErrors()
        ' Results are pinned to two decimals; a first argument of 0, or one equal to the second,
        ' is refused.
        Assert.Equal(3.35, Ops.ComputeScaledRatio(3.81, 10), 2)
        Assert.Equal(4.83, Ops.ComputeScaledRatio(5, 10), 2)
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() Ops.ComputeScaledRatio(0, 10))
        Assert.Throws(Of ArgumentException)(Function() Ops.ComputeScaledRatio(10, 10))
        Assert.False(Ops.HasUsableDomain(Nothing))
        ' Usable when one direction holds over three times the points per length of the other.
        Assert.True(Ops.HasUsableDomain(Grid(12, 4, 2, 4)))
        ' Here v holds 12 points over length 2 (6 per unit) against 4 over 4 (1 per unit) in u, a
        ' ratio of 6.
        Assert.True(Ops.HasUsableDomain(Grid(4, 12, 4, 2)))
        Assert.False(Ops.HasUsableDomain(Grid(4, 4, 4, 4)))
        ' A zero u length collapses all u points together, and the surface is refused.
        Assert.False(Ops.HasUsableDomain(Grid(12, 4, 0, 4)))
    End Sub

    <Fact>
    Public Sub ResetDocumentObjectsClearsTheDocument()
        Dim d As Rhino.RhinoDoc = Doc()
        d.Objects.AddPoint(New Point3d(1, 2, 3))
        d.Objects.AddLine(New Line(Point3d.Origin, New Point3d(1, 0, 0)))
        ' A point and a line are removed, and the call reports success.
        Assert.True(Ops.ResetDocumentObjects(d))
        Assert.Equal(0, d.Objects.Count)
    End Sub

    <Fact>
    Public Sub MoveObjectsToLayerCopiesOntoTheTarget()
        Dim d As Rhino.RhinoDoc = Doc()
        Dim source As Integer = d.Layers.Add(New Rhino.DocObjects.Layer() With {.Name = "Source"})
        d.Objects.AddPoint(New Point3d(1, 2, 3), New Rhino.DocObjects.ObjectAttributes() With {.LayerIndex = source})
        ' A missing source layer stops before the target layer is made.
        Ops.MoveObjectsToLayer("Missing", "Target")
        Assert.True(d.Layers.Find("Target", True) < 0)
        Ops.MoveObjectsToLayer("Source", "Target")
        Dim target As Integer = d.Layers.Find("Target", True)
        Assert.True(target >= 0)
        ' The source point stays and a copy is added, so the document holds two objects, one on
        ' the new target layer.
        Assert.Equal(2, d.Objects.Count)
        Assert.Equal(1, d.Objects.GetObjectList(Rhino.DocObjects.ObjectType.AnyObject).Count(Function(o) o.Attributes.LayerIndex = target))
    End Sub

    <Fact>
    Public Sub BrepOperationReadsTheNewestObjectAndCleansUp()
        Dim d As Rhino.RhinoDoc = Doc()
        Dim b As Brep = Brep.CreateFromBox(New BoundingBox(Point3d.Origin, New Point3d(1, 1, 1)))
        Dim block As Brep = Brep.CreateFromBox(New BoundingBox(Point3d.Origin, New Point3d(2, 2, 2)))
        ' The stand-in has no solid modelling, so the newest object is the block itself.
        Dim r As Brep = Ops.ApplyBrepOperation(d, b, block)
        ' The result's box reaches (2, 2, 2), the block's corner, not the unit box's.
        Assert.Equal(New Point3d(2, 2, 2), r.GetBoundingBox(True).Max)
        ' The operation's objects are removed from the document and its redraw is switched back
        ' on.
        Assert.Equal(0, d.Objects.Count)
        Assert.True(d.Views.RedrawEnabled)
    End Sub
End Class
