''' <summary>
''' Reads the Double APTcTm from a Last, unchanged.
''' </summary>
Friend NotInheritable Class ThirteenthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.APTcTm
    End Function
End Class
