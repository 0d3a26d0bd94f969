''' <summary>
''' Reports whether the given layer is locked.
''' </summary>
Friend NotInheritable Class PrimaryFlagReader
    Friend Shared Function Read(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsLocked
    End Function
End Class
