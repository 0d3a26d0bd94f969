''' <summary>
''' Returns how many Guids the list holds, which is zero for a list fresh from GuidListFactory.
''' </summary>
Friend NotInheritable Class GuidListCount
    Friend Shared Function Count(ids As List(Of Guid)) As Integer
        Return ids.Count
    End Function
End Class
