''' <summary>
''' GetShell and Invoke both return InsertTopSubD, the same SubD that InsertSubDReader and
''' InsertSurfaceGetter expose.
''' </summary>
Friend NotInheritable Class InsertShellReader
    Friend Shared Function GetShell(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
    Friend Shared Function Invoke(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
