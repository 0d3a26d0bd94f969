''' <summary>
''' Supplies System.Drawing.Color.Red on every call; the method takes no input.
''' </summary>
Friend NotInheritable Class HighlightColorProvider
    Friend Shared Function GetColor() As System.Drawing.Color
        Return System.Drawing.Color.Red
    End Function
End Class
