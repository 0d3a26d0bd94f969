Imports BrariRex.BrariRex
Imports Rhino.Commands

' Commands F to M (first part), each created by the host and run from the start: the licence
' stand-in always refuses, so each stops at its licence check, before any prompt or document edit.
<Collection("UI")>
Public Class CommandsB1Tests

    Private Shared Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    Private Shared Function RunFromTheStart(name As String) As Result
        Dim s As HostSession = Session()
        Assert.NotNull(s.FindCommand(name))
        Rhino.Input.InputScript.Load(New String() {"1", "2"})
        Dim r As Result = s.Run(name)
        Assert.Null(s.LastException)
        Assert.Equal(2, Rhino.Input.InputScript.Count)
        Assert.Equal(0, s.Doc.Objects.Count)
        Assert.False(BrariRexPlugIn.Instance.CheckLicense())
        Return r
    End Function

    <Fact>
    Public Sub GetObjectIDNameCancelsAtTheLicence()
        Assert.Equal(Result.Cancel, RunFromTheStart("GetObjectIDName"))
    End Sub

    <Fact>
    Public Sub MoveObjectGripsStopsAtTheLicenceBeforePicking()
        ' The result is the hidden table's entry cast to Result; the table is empty here.
        Assert.Equal(Result.Success, RunFromTheStart("moveobjectgrips"))
    End Sub

    <Fact>
    Public Sub ImportLastStopsAtTheLicence()
        Assert.Equal(Result.Success, RunFromTheStart("ImportLast"))
    End Sub

    <Fact>
    Public Sub IncludeInsertCancelsAtTheLicenceAndLeavesTheInsertAsItWas()
        Dim s As HostSession = Session()
        Dim insert As New Insert()
        insert.IncludeInsert = True
        BrariRexPlugIn.Instance.InsertActive = insert
        Assert.Equal(Result.Cancel, RunFromTheStart("IncludeInsert"))
        Assert.True(insert.IncludeInsert)
    End Sub

    Public Class Sample
        Public Property Name As String = "last"
        Public Property Count As Integer = 3
        Public Property Length As Double = 2.5
        Public Property Items As New List(Of Integer) From {1, 2}
        Public Property Tags As String() = {"a"}
    End Class

    <Fact>
    Public Sub SimpleTypesOnlyResolverKeepsPrimitivesAndStrings()
        Dim settings As New Newtonsoft.Json.JsonSerializerSettings()
        settings.ContractResolver = New SimpleTypesOnlyContractResolver()
        Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(New Sample(), settings)
        Assert.Equal("{""Name"":""last"",""Count"":3,""Length"":2.5}", json)
    End Sub

End Class
