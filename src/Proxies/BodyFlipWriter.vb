''' <summary>
''' Sets the PatchingUSpans integer of a Last, which BodyFlipReader reads back.
''' </summary>
Friend NotInheritable Class BodyFlipWriter
    Friend Shared Sub SetBodyFlip(l As Last, value As Integer)
        l.PatchingUSpans = value
    End Sub
End Class
