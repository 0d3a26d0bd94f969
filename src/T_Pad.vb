''' <summary>
''' Gives the string table's text number 13493 and turns a Boolean into "True" or "False" through
''' CStr.
''' </summary>
Friend Module T_Pad
    Friend ReadOnly Property _CSVS As String
        Get
            Return StringTable.GetString(13493)
        End Get
    End Property

    Friend Function FromBool(ByVal value As Boolean) As String
        Return CStr(value)
    End Function
End Module
