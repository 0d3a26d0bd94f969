''' <summary>
''' Passes the scripted flag unchanged to MorphForm.PrepareToMorph and returns nothing to the
''' caller.
''' </summary>
Friend NotInheritable Class AutorunWriter
    Friend Shared Sub Write(scripted As Boolean)
        MorphForm.PrepareToMorph(scripted)
    End Sub
End Class
