''' <summary>
''' Saves a Boolean under a key in Rhino persistent settings via SetBool.
''' </summary>
Friend NotInheritable Class StatusWriter
    Friend Shared Sub Write(ByVal settings As Rhino.PersistentSettings, ByVal key As String, ByVal value As Boolean)
        settings.SetBool(key, value)
    End Sub
End Class
