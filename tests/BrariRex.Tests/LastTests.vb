Public Class LastTests

    ' The style table a last's toe settings are copied into (Last.ToeStyleParameters).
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

    ' The parameter list a last writes out (Last.CloneAndCollectParameters).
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

End Class
