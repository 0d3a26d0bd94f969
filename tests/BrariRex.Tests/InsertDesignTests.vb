Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Geometry

' The insert's design steps that the commands and the main form run: what each does with the
' pieces it is given, and how it reports.
<Collection("UI")>
Public Class InsertDesignTests

    ' DesignSandalCurves catches any failure of its steps and reports it as False; with no sandal
    ' top to mesh (the active insert's top is missing) it writes none of its curves.
    <Fact>
    Public Sub DesignSandalCurvesReportsAFailedStep()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim insert As New Insert()
        p.InsertActive = insert
        Assert.False(insert.DesignSandalCurves(s.Doc))
        Assert.Null(insert.SandalBottomEdge)
        Assert.Null(insert.SandalBackProfile)
        Assert.Equal(0, s.Doc.Objects.Count)
    End Sub

    ' PlaceObjects acts only for a left last: it marks the insert positioned, mirrors its base and
    ' side planes across the world ZX plane and negates its base point's Y; a right last leaves
    ' all as it was. (Its read of every property then uses a hidden-table call type, zero here,
    ' which CallByName refuses.)
    <Fact>
    Public Sub PlaceObjectsMirrorsTheInsertOfALeftLast()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim insert As New Insert() With {.BasePoint = New Point3d(10, 25, 3), .HLocalPlane = New Plane(New Point3d(0, 30, 0), Vector3d.XAxis, Vector3d.ZAxis)}
        p.LastActive = New Last() With {.IsLeft = False}
        Assert.True(insert.PlaceObjects(s.Doc))
        Assert.False(insert.Positioned)
        Assert.Equal(New Point3d(10, 25, 3), insert.BasePoint)
        p.LastActive.IsLeft = True
        Assert.Throws(Of ArgumentException)(Sub() insert.PlaceObjects(s.Doc))
        Assert.True(insert.Positioned)
        Assert.Equal(New Point3d(10, -25, 3), insert.BasePoint)
        Assert.Equal(-30.0, insert.HLocalPlane.Origin.Y, 6)
    End Sub

    ' DesignSurfaces sizes its list of ring curves from a hidden-table count (zero here), so it
    ' stops at the first curve it stores, before it builds or writes any surface.
    <Fact>
    Public Sub DesignSurfacesSizesItsCurveListFromTheTables()
        Dim s As HostSession = BehindTheLicence.Session()
        BrariRexPlugIn.Instance.LastActive = New Last()
        BrariRexPlugIn.Instance.CurrentDocumentSettings = New DocumentSettings()
        Dim insert As New Insert() With {.RingCurve1 = New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)).ToNurbsCurve()}
        Assert.Throws(Of IndexOutOfRangeException)(Sub() insert.DesignSurfaces(s.Doc))
        Assert.Null(insert.RingSurface)
        Assert.Null(insert.RingBrep)
    End Sub

    ' CalculateLinearMeasurementsFromMults rebuilds each size from its multiplier and the active
    ' last: the vault's X by the ball width, its Y by the last's length; and it sets the last's lap
    ' height from its instep girth (scaled by hidden-table numbers, zero here).
    <Fact>
    Public Sub LinearMeasurementsComeFromTheMultipliersAndTheLast()
        BehindTheLicence.Session()
        Dim last As New Last() With {.BallWidth = 100, .Length = 250, .InstepGirth = 240, .LapSizeZ = 7}
        BrariRexPlugIn.Instance.LastActive = last
        Dim insert As New Insert() With {.VaoMultX = 0.5, .VaoMultY = 0.2}
        insert.CalculateLinearMeasurementsFromMults()
        Assert.Equal(50.0, insert.VaoSizeX)
        Assert.Equal(50.0, insert.VaoSizeY)
        Assert.Equal(0.0, last.LapSizeZ)
    End Sub

    ' CollectInsertStyleParameters keeps the metatarsal pad's bar type as its number, so the
    ' snapshot that the build writes back by key restores the same type.
    <Fact>
    Public Sub StyleParametersKeepTheBarType()
        BehindTheLicence.Session()
        Dim insert As New Insert() With {.MetatarsalPadBarType = 2}
        Dim values As New Dictionary(Of String, Double)
        insert.CollectInsertStyleParameters(values)
        Assert.Equal(2.0, values("MetatarsalPadBarType"))
    End Sub

    ' AddSlicedMeshes with a scan mesh and an empty edit list cuts nothing and reports success.
    <Fact>
    Public Sub SlicingWithNothingBeingEditedCutsNothing()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim foot As Foot = p.ForefootActive
        Dim settings As DocumentSettings = p.CurrentDocumentSettings
        Try
            p.ForefootActive = New Foot() With {.FootMesh = New Mesh()}
            p.CurrentDocumentSettings = New DocumentSettings() With {.ObjectsBeingEdited = New List(Of String)()}
            Assert.True(New Insert().AddSlicedMeshes(s.Doc, False))
        Finally
            p.ForefootActive = foot
            p.CurrentDocumentSettings = settings
        End Try
    End Sub
End Class
