Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports Rhino.Geometry

Public Class LastTests

    ' The style table a last's toe settings are copied into (Last.4).
    <Fact>
    Public Sub ToeStyleTableHoldsFlagsAsMinusOneAndNumbersAsTheyAre()
        Dim l As New Last With {.ManualFootPositioning = True, .NoThimble = 2.5, .SharpToe = False}
        Dim table As New Dictionary(Of String, Double)
        l.CollectLastToeStyleParameters(table)
        Assert.Equal(-1.0, table("ManualFootPositioning"))
        Assert.Equal(0.0, table("SharpToe"))
        Assert.Equal(2.5, table("NoThimble"))
        ' Each key carries its own property: set alone, it is the only entry that is not 0.
        For Each key As String In table.Keys
            Dim one As New Last
            Dim prop As Reflection.PropertyInfo = GetType(Last).GetProperty(key)
            prop.SetValue(one, If(prop.PropertyType Is GetType(Boolean), CObj(True), CObj(7.5)))
            Dim t As New Dictionary(Of String, Double)
            one.CollectLastToeStyleParameters(t)
            Assert.Equal(key, t.Single(Function(e) e.Value <> 0).Key)
        Next
    End Sub

    ' The parameter list a last writes out (Last.2).
    <Fact>
    Public Sub ParameterListNamesEachTextNumberAndFlag()
        Dim l As New Last With {.LastWallsFlatteningApproach = "Mould", .PatchingUSpans = 7, .FeatherEdgeType = 1.5, .IsLeft = True}
        Dim lines As New List(Of String)
        l.CollectLastParameters(lines)
        Assert.Contains("LastWallsFlatteningApproach=Mould", lines)
        Assert.Contains("PatchingUSpans=7", lines)
        Assert.Contains("FeatherEdgeType=" & 1.5.ToString(), lines)
        Assert.Contains("IsLeft=True", lines)
        Assert.DoesNotContain(lines, Function(s) s.StartsWith("BLBPatched="))
    End Sub

    <Fact>
    Public Sub CreateCopiesEveryPropertyAndCloneSharesReferences()
        Dim curve As NurbsCurve = New Line(New Point3d(0, 0, 0), New Point3d(10, 0, 0)).ToNurbsCurve()
        Dim angle As New AngularDimension()
        Dim src As New Last With {.FeatherEdgeType = 3, .HeelMedialInner = curve, .ColorGenderAge = "Red", .DA1CAnteriorLateraly = angle}
        Dim copy As New Last
        copy.Create(src)
        Assert.Equal(3.0, copy.FeatherEdgeType)
        Assert.Equal("Red", copy.ColorGenderAge)
        Assert.Same(curve, copy.HeelMedialInner)
        Assert.Same(angle, copy.DA1CAnteriorLateraly)
        Assert.Same(curve, src.Clone().HeelMedialInner)
    End Sub

    <Fact>
    Public Sub SavedLastReadsBackItsSettings()
        Dim l As New Last With {.FeatherEdgeType = 4, .IsLeft = True, .ColorGenderAge = "Blue", .HeelGirthPlaneAngle = 12}
        Dim f As New BinaryFormatter
        Using ms As New MemoryStream
            f.Serialize(ms, l)
            ms.Position = 0
            Dim back As Last = DirectCast(f.Deserialize(ms), Last)
            Assert.Equal(4.0, back.FeatherEdgeType)
            Assert.True(back.IsLeft)
            Assert.Equal("Blue", back.ColorGenderAge)
            Assert.Equal(12.0, back.HeelGirthPlaneAngle)
        End Using
    End Sub
End Class
