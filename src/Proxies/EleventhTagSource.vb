''' <summary>
''' Returns the Double held in a Last's CTlxyCPa, with no change or check.
''' </summary>
Friend NotInheritable Class EleventhTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTlxyCPa
    End Function
End Class
