''' <summary>
''' Returns MainForm's _panel7; FormControlA returns _panel6.
''' </summary>
Friend NotInheritable Class FormControlB
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Panel
        Return f._panel7
    End Function
End Class
