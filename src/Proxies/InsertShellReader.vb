Friend NotInheritable Class InsertShellReader
    Friend Shared Function Invoke(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubDExtendedOffset
    End Function
End Class
