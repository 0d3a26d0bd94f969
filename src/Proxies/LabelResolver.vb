''' <summary>
''' Upper-cases with the invariant culture, so results don't vary by locale; Nothing throws.
''' </summary>
Friend NotInheritable Class LabelResolver
    Friend Shared Function Resolve(s As String) As String
        Return s.ToUpperInvariant()
    End Function
End Class
