''' <summary>
''' Sets HeelSeatDrop, which is also the target of LastValueWriter03.
''' </summary>
Friend NotInheritable Class LastWriterX
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HeelSeatDrop = value
    End Sub
End Class
