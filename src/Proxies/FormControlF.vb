''' <summary>
''' Returns MainForm's _checkBox2 control itself, not its checked state.
''' </summary>
Friend NotInheritable Class FormControlF
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox2
    End Function
End Class
