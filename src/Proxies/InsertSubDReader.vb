''' <summary>
''' Invoke and Read are two names for the same read of an Insert's InsertTopSubD.
''' </summary>
Friend NotInheritable Class InsertSubDReader
    Friend Shared Function Invoke(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
    Friend Shared Function Read(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
