''' <summary>
''' Returns MainForm's _label2; FormControlD returns the neighbouring _label3.
''' </summary>
Friend NotInheritable Class FormControlC
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label2
    End Function
End Class
