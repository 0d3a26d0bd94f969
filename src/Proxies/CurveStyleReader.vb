''' <summary>
''' whu returns the last's LastStyle string as it is stored.
''' </summary>
Friend NotInheritable Class CurveStyleReader
    Friend Shared Function whu(l As Last) As String
        Return l.LastStyle
    End Function
End Class
