Friend NotInheritable Class ItemTextReader
    ''' <summary>
    ''' Returns the string at index in items; an out-of-range index throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend Shared Function Read(items As List(Of String), index As Integer) As String
        Return items(index)
    End Function
End Class
