' Hidden text table. The program hides its own strings behind these calls; this build holds no
' entries and decodes none, so every entry reads as an empty text.
Friend NotInheritable Class StringTable
    Friend Shared Function GetString(ByVal index As Integer) As String
        Return String.Empty
    End Function
    Friend Shared Function [Get](ByVal index As Integer) As String
        Return GetString(index)
    End Function
    Friend Shared Function GetText(ByVal index As Integer) As String
        Return GetString(index)
    End Function
    Friend Shared Function Language(ByVal index As Integer) As String
        Return GetString(index)
    End Function
    Friend Shared Function Lookup(ByVal index As Integer) As String
        Return GetString(index)
    End Function
    Friend Shared Function sus(ByVal index As Integer) As String
        Return GetString(index)
    End Function
End Class

' The second hidden text table (Foot.Measure2DFoot, Foot.Measure3DFoot, Foot.Adjust3DFootPosture): no entries, every entry is empty.
Friend NotInheritable Class Strings
    Friend Shared Function GetString(ByVal index As Integer) As String
        Return String.Empty
    End Function
End Class
