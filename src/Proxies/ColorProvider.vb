''' <summary>
''' wik always returns the fixed color System.Drawing.Color.Red.
''' </summary>
Friend NotInheritable Class ColorProvider
    Friend Shared Function wik() As System.Drawing.Color
        Return System.Drawing.Color.Red
    End Function
End Class
