''' <summary>
''' Sets the settings' SecondM2MItterations to the passed Integer, unchecked.
''' </summary>
Friend NotInheritable Class ky
    Friend Shared Sub tsx(s As DocumentSettings, value As Integer)
        s.SecondM2MItterations = value
    End Sub
End Class
