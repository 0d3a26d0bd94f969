''' <summary>
''' Supplies System.Drawing.Color.Red, ARGB 255,255,0,0, on every call.
''' </summary>
Friend NotInheritable Class PointColorProvider
    Friend Shared Function GetColor() As System.Drawing.Color
        Return System.Drawing.Color.Red
    End Function
End Class
