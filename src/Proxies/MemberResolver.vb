''' <summary>
''' Returns only the member's Name, so all overloads of one method give the same string.
''' </summary>
Friend NotInheritable Class MemberResolver
    Friend Shared Function GetName(member As System.Reflection.MemberInfo) As String
        Return member.Name
    End Function
End Class
