''' <summary>
''' Returns _radioButton4; letters G to N map to radio buttons 4 to 11.
''' </summary>
Friend NotInheritable Class FormControlG
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton4
    End Function
End Class
