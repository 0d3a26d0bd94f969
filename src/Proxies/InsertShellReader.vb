Friend NotInheritable Class InsertShellReader
    Friend Shared Function GetShell(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
