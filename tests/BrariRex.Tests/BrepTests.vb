Imports Rhino.Geometry
Imports BrariRex.BrariRex
Imports Ops = BrariRex.BrepOperations

' The solid operations the commands share (BrepOperations), called as the commands call them
' after their licence check.
<Collection("UI")>
Public Class BrepTests

    Private Shared Function Doc() As Rhino.RhinoDoc
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location).Doc
    End Function

    <Fact>
    Public Sub LicensedObjectIsRefusedForAnUnlistedEdition()
        Doc()
        BrariRexPlugIn.Instance.LicenceType = "Trial"
        Assert.False(Ops.ValidateLicensedObject("Orthotic"))
    End Sub

    <Fact>
    Public Sub ResetDocumentObjectsClearsTheDocument()
        Dim d As Rhino.RhinoDoc = Doc()
        d.Objects.AddPoint(New Point3d(1, 2, 3))
        d.Objects.AddLine(New Line(Point3d.Origin, New Point3d(1, 0, 0)))
        Assert.True(Ops.ResetDocumentObjects(d))
        Assert.Equal(0, d.Objects.Count)
    End Sub
End Class
