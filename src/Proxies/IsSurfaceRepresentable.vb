Friend NotInheritable Class IsSurfaceRepresentable
    Friend Shared Function Evaluate(ByVal l As Last) As Boolean
        Return l.MakeSubD
    End Function
End Class
