''' <summary>
''' Creates a new MaterialThicknesses instance on every call.
''' </summary>
Friend NotInheritable Class MaterialThicknessesFactory
    Friend Shared Function Create() As MaterialThicknesses
        Return New MaterialThicknesses()
    End Function
End Class
