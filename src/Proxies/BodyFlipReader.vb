''' <summary>
''' Returns the PatchingUSpans integer of a Last, the value that BodyFlipWriter sets.
''' </summary>
Friend NotInheritable Class BodyFlipReader
    Friend Shared Function GetBodyFlip(l As Last) As Integer
        Return l.PatchingUSpans
    End Function
End Class
