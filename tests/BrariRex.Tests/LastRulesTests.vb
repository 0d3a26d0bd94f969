Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Geometry

' The rules of the last's partial files that the build's last steps reach: the flange
' cut of the foot (Last.UpdateGeometry), the finishing step (Last.RunUpgrades), the kind-keyed drawings, the
' dimension read-back (Last.ApplyLinearDimensions) and the size change (Last.BakeGeometry). The hidden tables read zero, so
' every kind key and model name is the empty text.
<Collection("UI")>
Public Class LastRulesTests
    Implements IDisposable

    Private ReadOnly _session As HostSession = BehindTheLicence.Session()

    ' The plug-in is shared by every test: what these tests change on it is put back after each.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings()
        p.ForefootActive = New Foot()
        p.LastActive = New Last()
    End Sub

    Private Shared Function Settings(ParamArray kinds As String()) As DocumentSettings
        Dim ds As New DocumentSettings With {.ObjectsBeingEdited = New List(Of String)(kinds)}
        BrariRexPlugIn.Instance.CurrentDocumentSettings = ds
        Return ds
    End Function

    ' UpdateGeometry does nothing while the foot has no mesh, even forced and for its kind: no foot
    ' curve is touched, and it answers the table value (zero: False) whatever it did. With a foot
    ' mesh and no design kind listed, only the forced run (b True) cuts; the cut's lowest piece
    ' comes from splitting the mesh, which the stand-in cannot do, so the forced run hands the
    ' flange curve Nothing and goes on. Unforced, no branch runs and no foot curve changes.
    <Fact>
    Public Sub FlangeCutNeedsAFootMeshAndRunsOnlyForItsKindsOrWhenForced()
        Dim ds As DocumentSettings = Settings("")
        BrariRexPlugIn.Instance.ForefootActive = New Foot()
        Dim bare As New Last()
        Dim profile As NurbsCurve = New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)).ToNurbsCurve()
        bare.FootCurveProfile = profile
        BrariRexPlugIn.Instance.LastActive = bare
        Assert.False(bare.UpdateGeometry(_session.Doc, True))
        Assert.Same(profile, bare.FootCurveProfile)
        Assert.Null(bare.FootCurveCLbxy)

        ds.ObjectsBeingEdited.Clear()
        Dim box As New Mesh()
        For Each v As Point3d In New BoundingBox(New Point3d(0, -40, 0), New Point3d(250, 40, 80)).GetCorners()
            box.Vertices.Add(v)
        Next
        box.Faces.AddFace(0, 1, 2, 3)
        box.Faces.AddFace(4, 5, 6, 7)
        Dim foot As New Foot() With {.FootMesh = box}
        BrariRexPlugIn.Instance.ForefootActive = foot
        Dim last As New Last()
        BrariRexPlugIn.Instance.LastActive = last
        Assert.False(last.UpdateGeometry(_session.Doc, False))
        Assert.Null(last.FootCurveCLbxy)
        Assert.Null(last.FootCurveProfile)
        last.FootCurveCLbxy = profile
        Assert.False(last.UpdateGeometry(_session.Doc, True))
        Assert.Null(last.FootCurveCLbxy)
    End Sub

    ' The finishing step answers False by its own text. Scaled, it runs only the routines the
    ' design's body template names: a name that picks none runs none (the last's dimension factor
    ' stays), "Swan 3.0" runs the dimension read-back, which resets the factor from the table.
    <Fact>
    Public Sub FinishingStepRunsOnlyTheRoutinesTheNamePicks()
        Dim ds As DocumentSettings = Settings()
        ds.LastBodyTemplate = "none of the models"
        Dim last As New Last() With {.DimensionFactorA = 3}
        BrariRexPlugIn.Instance.LastActive = last
        Assert.False(last.RunUpgrades(_session.Doc, True))
        Assert.Equal(3.0, last.DimensionFactorA)
        ds.LastBodyTemplate = "Swan 3.0"
        Assert.False(last.RunUpgrades(_session.Doc, True))
        Assert.Equal(0.0, last.DimensionFactorA)
    End Sub

    ' The kind-keyed drawings run only for the kinds the document lists: none listed, none runs
    ' and the answer is the table value.
    <Fact>
    Public Sub DrawingsRunOnlyForListedKinds()
        Settings()
        Dim last As New Last()
        BrariRexPlugIn.Instance.LastActive = last
        Assert.False(CBool(last.ApplyDocumentAttributes(_session.Doc)))
        Assert.Null(last.DHeelWidth)
    End Sub

    ' The dimension read-back resets its two factors from the table on every call; the positions
    ' move only while the morph repeat is on, and a dimension missing from the document leaves
    ' them as they were.
    <Fact>
    Public Sub DimensionReadBackKeepsPositionsWithoutItsDimensions()
        Dim ds As DocumentSettings = Settings()
        Dim last As New Last() With {.StartPositionX = 2, .EndPositionX = 8, .CenterPositionX = 5, .DimensionFactorA = 3, .DimensionFactorB = 4}
        last.ApplyLinearDimensions(_session.Doc)
        Assert.Equal(0.0, last.DimensionFactorA)
        Assert.Equal(0.0, last.DimensionFactorB)
        Assert.Equal(8.0, last.EndPositionX)
        ds.MorRepeat = True
        last.ApplyLinearDimensions(_session.Doc)
        Assert.Equal(8.0, last.EndPositionX)
        Assert.Equal(5.0, last.CenterPositionX)
    End Sub

    ' The size change moves the heights and levels by their offsets first; the blend follows the
    ' top and middle offsets weighted by a table value (zero here, so it is not a number). It then
    ' reads the profile at the section planes: with no profile there is no hit, and it stops.
    <Fact>
    Public Sub SizeChangeMovesHeightsThenNeedsTheProfile()
        Dim last As New Last() With {.MidHeight = 10, .BaseHeight = 5, .BaseLevel = 1, .TopHeight = 30, .TopLevel = 31, .BlendHeight = 20}
        Assert.ThrowsAny(Of Exception)(Sub() last.UpdateDimensions(2, 0, 3, 0, 4, 0, False))
        Assert.Equal(14.0, last.MidHeight)
        Assert.Equal(8.0, last.BaseHeight)
        Assert.Equal(4.0, last.BaseLevel)
        Assert.Equal(32.0, last.TopHeight)
        Assert.Equal(33.0, last.TopLevel)
        Assert.True(Double.IsNaN(last.BlendHeight))
    End Sub
End Class
