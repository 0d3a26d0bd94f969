''' <summary>
''' Returns _checkBox1; FormControlF and FormControlR return _checkBox2 and _checkBox3.
''' </summary>
Friend NotInheritable Class FormControlE
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox1
    End Function
End Class
