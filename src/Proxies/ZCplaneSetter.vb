Friend NotInheritable Class ZCplaneSetter
    ''' <summary>
    ''' Sets the Last object's PrePartitionLast flag to the given Boolean value.
    ''' </summary>
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.PrePartitionLast = value
    End Sub
End Class
