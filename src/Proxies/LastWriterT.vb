''' <summary>
''' Sets HeelSeatLength on the Last; no other writer here targets it.
''' </summary>
Friend NotInheritable Class LastWriterT
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelSeatLength = value
    End Sub
End Class
