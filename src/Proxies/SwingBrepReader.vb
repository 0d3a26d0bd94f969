''' <summary>
''' Reads the BodySoleCutterHeel Brep from a Bottom, as stored.
''' </summary>
Friend NotInheritable Class SwingBrepReader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.Brep
        Return b.BodySoleCutterHeel
    End Function
End Class
