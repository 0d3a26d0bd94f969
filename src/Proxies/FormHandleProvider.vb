Friend NotInheritable Class FormHandleProvider
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Button
        Return f._button9
    End Function
End Class
