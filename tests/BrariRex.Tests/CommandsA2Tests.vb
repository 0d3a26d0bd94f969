Imports BrariRex.BrariRex
Imports Rhino.Commands

' Commands A to E (second part), each created by the host and run from the start: the licence
' stand-in always refuses, so each stops at its licence check, before any prompt or change.
<Collection("UI")>
Public Class CommandsA2Tests

    <Fact>
    Public Sub ChangeComponentParameterizationChangesNoBottomWithoutALicence()
        Dim s As HostSession = HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
        Assert.NotNull(s.FindCommand("ChangeComponentParameterization"))
        Dim bottom As New Bottom()
        bottom.BottomTypeByNumber = 9
        bottom.BackEdgeShapeByNumber = 5
        bottom.IncludeBottom = True
        BrariRexPlugIn.Instance.BottomActive = bottom
        s.Run("ChangeComponentParameterization", New String() {"-1", "0"})
        Assert.Null(s.LastException)
        Assert.Equal(2, Rhino.Input.InputScript.Count)
        Assert.Equal(9.0, bottom.BottomTypeByNumber)
        Assert.Equal(5.0, bottom.BackEdgeShapeByNumber)
        Assert.True(bottom.IncludeBottom)
        Assert.Equal(0, s.Doc.Objects.Count)
        Assert.False(BrariRexPlugIn.Instance.CheckLicense())
    End Sub

End Class
