''' <summary>
''' Returns MainForm's _comboBox1 as a ComboBox, with no check or conversion.
''' </summary>
Friend NotInheritable Class ParentAccessor
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.ComboBox
        Return f._comboBox1
    End Function
End Class
