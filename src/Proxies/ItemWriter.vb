Friend NotInheritable Class ItemWriter
    ''' <summary>
    ''' Writes value to the given Last's SizeIndex. SetIndex, SetLeftIndex, SetShownX and Write all
    ''' set that one property, so they are interchangeable.
    ''' </summary>
    Friend Shared Sub SetIndex(o As Last, value As Integer)
        o.SizeIndex = value
    End Sub
    Friend Shared Sub SetLeftIndex(o As Last, value As Integer)
        o.SizeIndex = value
    End Sub
    Friend Shared Sub SetShownX(o As Last, value As Integer)
        o.SizeIndex = value
    End Sub
    Friend Shared Sub Write(o As Last, value As Integer)
        o.SizeIndex = value
    End Sub
End Class
