''' <summary>
''' Sets MedialArchLength, which is also the target of LastValueWriter04.
''' </summary>
Friend NotInheritable Class LastWriterW
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MedialArchLength = value
    End Sub
End Class
