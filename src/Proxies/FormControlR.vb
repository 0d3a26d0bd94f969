''' <summary>
''' Returns MainForm's _checkBox3 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlR
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox3
    End Function
End Class
