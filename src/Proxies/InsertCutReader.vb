''' <summary>
''' Returns the insert's HeelToeFlattening setting, which is held as a String.
''' </summary>
Friend NotInheritable Class InsertCutReader
    Friend Shared Function GetCutMode(o As Insert) As String
        Return o.HeelToeFlattening
    End Function
End Class
