' Hidden number tables. The program hides its own numbers behind these calls; this build holds
' no entries and decodes none, so every entry reads as zero.
Friend NotInheritable Class IntTable
    Friend Shared Function GetInt(ByVal index As Integer) As Integer
        Return 0
    End Function
    Friend Shared Function GetDouble(ByVal index As Integer) As Double
        Return 0.0
    End Function
    Friend Shared Function suw(ByVal index As Integer) As Integer
        Return GetInt(index)
    End Function
    Friend Shared Function suz(ByVal index As Integer) As Double
        Return GetDouble(index)
    End Function
End Class

' Hidden number table: no entries, every entry reads as zero.
Friend NotInheritable Class DataTables
    Friend Shared Function GetInt(ByVal index As Integer) As Integer
        Return 0
    End Function
    Friend Shared Function GetDouble(ByVal index As Integer) As Double
        Return 0.0
    End Function
    Friend Shared Function GetFloat(ByVal index As Integer) As Single
        Return 0.0F
    End Function
End Class

' Hidden number table: no entries, every entry reads as zero.
Friend NotInheritable Class NumericConstants
    Friend Shared Function GetInt(ByVal index As Integer) As Integer
        Return 0
    End Function
    Friend Shared Function GetDouble(ByVal index As Integer) As Double
        Return 0.0
    End Function
    Friend Shared Function GetFloat(ByVal index As Integer) As Single
        Return 0.0F
    End Function
End Class

' Hidden number table: no entries, every entry reads as zero.
Friend NotInheritable Class Constants
    Friend Shared Function GetInt(ByVal index As Integer) As Integer
        Return 0
    End Function
    Friend Shared Function GetDouble(ByVal index As Integer) As Double
        Return 0.0
    End Function
End Class
