''' <summary>
''' Returns the system message box font from SystemFonts for interface text.
''' </summary>
Friend NotInheritable Class SolnetiaSuite
    Friend Shared Function GetUiFont() As Font
        Return SystemFonts.MessageBoxFont
    End Function
End Class
