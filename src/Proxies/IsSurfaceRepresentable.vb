Friend NotInheritable Class IsSurfaceRepresentable
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.ManualEstablishSelection
    End Function
End Class
