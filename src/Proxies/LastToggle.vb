''' <summary>
''' Four classes each return one CheckBox field of a MainForm: LastToggle1 to LastToggle3 return
''' _checkBox6 to _checkBox8, and LastToggle4 returns _checkBox3.
''' </summary>
Friend NotInheritable Class LastToggle1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox6
    End Function
End Class
''' <summary>
''' Returns _checkBox7 from the given form.
''' </summary>
Friend NotInheritable Class LastToggle2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox7
    End Function
End Class
''' <summary>
''' Returns _checkBox8 from the given form.
''' </summary>
Friend NotInheritable Class LastToggle3
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox8
    End Function
End Class
''' <summary>
''' Returns _checkBox3, out of sequence with the other three.
''' </summary>
Friend NotInheritable Class LastToggle4
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox3
    End Function
End Class
