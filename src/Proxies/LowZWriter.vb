''' <summary>
''' Stores the Integer in M2MItterations of the given settings.
''' </summary>
Friend NotInheritable Class LowZWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.M2MItterations = value
    End Sub
End Class
