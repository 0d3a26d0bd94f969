''' <summary>
''' Returns the _comboBox3 ComboBox of the given MainForm.
''' </summary>
Friend NotInheritable Class ChildAccessor
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.ComboBox
        Return f._comboBox3
    End Function
End Class
