''' <summary>
''' Returns QuadMeshCount as an Integer; LastIntSetter writes it.
''' </summary>
Friend NotInheritable Class LastValueGetter
    Friend Shared Function GetValue(ByVal l As Last) As Integer
        Return l.QuadMeshCount
    End Function
End Class
