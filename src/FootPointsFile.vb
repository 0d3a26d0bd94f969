''' <summary>The foot points file an import reads (ImportFoot): its path, kept with the document settings.</summary>
<Serializable>
Public Class FootPointsFile
    Public Property Path As String
End Class
