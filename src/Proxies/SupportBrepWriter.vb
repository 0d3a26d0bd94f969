''' <summary>
''' Stores the given Brep as the Bottom's BodySoleCutterMain.
''' </summary>
Friend NotInheritable Class SupportBrepWriter
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.Brep)
        b.BodySoleCutterMain = value
    End Sub
End Class
