''' <summary>
''' Both members store a SubD in BodyMainSubD, the member that BottomSubDReader and
''' BottomSurfaceGetter return.
''' </summary>
Friend NotInheritable Class BottomSubDWriter
    Friend Shared Sub Invoke(o As Bottom, value As Rhino.Geometry.SubD)
        o.BodyMainSubD = value
    End Sub
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.SubD)
        o.BodyMainSubD = value
    End Sub
End Class
