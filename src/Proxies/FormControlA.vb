''' <summary>
''' Returns MainForm's _panel6; FormControlB returns the neighbouring _panel7.
''' </summary>
Friend NotInheritable Class FormControlA
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Panel
        Return f._panel6
    End Function
End Class
