Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Geometry

' The insert's design steps that the commands and the main form run: what each does with the
' pieces it is given, and how it reports.
<Collection("UI")>
Public Class Part41InsertTests

    ' DesignSandalCurves catches any failure of its steps and reports success all the same; with
    ' no sandal top to mesh (the active insert's top is missing) it writes none of its curves.
    <Fact>
    Public Sub DesignSandalCurvesReportsSuccessWhateverFails()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Dim insert As New Insert()
        p.InsertActive = insert
        Assert.True(insert.DesignSandalCurves(s.Doc))
        Assert.Null(insert.SandalBottomEdge)
        Assert.Null(insert.SandalBackProfile)
        Assert.Equal(0, s.Doc.Objects.Count)
    End Sub
End Class
