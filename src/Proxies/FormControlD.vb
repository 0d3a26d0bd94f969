''' <summary>
''' Returns MainForm's _label3; FormControlC returns _label2.
''' </summary>
Friend NotInheritable Class FormControlD
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label3
    End Function
End Class
