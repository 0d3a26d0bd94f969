''' <summary>
''' Hands out the MainForm's _checkBox5 control so callers can reach it directly.
''' </summary>
Friend NotInheritable Class OptionSource
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox5
    End Function
End Class
