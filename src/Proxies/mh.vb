''' <summary>
''' Forwards the scripted flag unchanged to the shared MorphForm.PrepareToMorph call.
''' </summary>
Friend NotInheritable Class mh
    Friend Shared Sub tvn(scripted As Boolean)
        MorphForm.PrepareToMorph(scripted)
    End Sub
End Class
