''' <summary>
''' Reads the ThongGrooveCuttingBox Brep from a Last, as stored.
''' </summary>
Friend NotInheritable Class ThirdCutterReader
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.ThongGrooveCuttingBox
    End Function
End Class
