''' <summary>
''' Returns the _checkBox4 check box of the given MainForm.
''' </summary>
Friend NotInheritable Class LayerOptionSource
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox4
    End Function
End Class
