''' <summary>
''' Assigns value directly to the IsLeft property of the given Last.
''' </summary>
Friend NotInheritable Class ParameterApplier
    Friend Shared Sub Apply(l As Last, value As Boolean)
        l.IsLeft = value
    End Sub
End Class
