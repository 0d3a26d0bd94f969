''' <summary>
''' Five getters, each handing out one CheckBox field of a MainForm. CheckBox is a reference type,
''' so the caller gets the form's own control: setting Checked or Enabled on the result changes what
''' the form shows, and a null field comes back as null.
''' </summary>
Friend NotInheritable Class SettingsToggle1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._cacheEnabledBox
    End Function
End Class
''' <summary>
''' Returns the form's _checkBox10 control itself.
''' </summary>
Friend NotInheritable Class SettingsToggle2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox10
    End Function
End Class
''' <summary>
''' Returns the form's _checkBox11 control itself.
''' </summary>
Friend NotInheritable Class SettingsToggle3
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox11
    End Function
End Class
''' <summary>
''' Returns the form's _checkBox1 control itself.
''' </summary>
Friend NotInheritable Class SettingsToggle4
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox1
    End Function
End Class
''' <summary>
''' Returns the form's _checkBox2 control itself.
''' </summary>
Friend NotInheritable Class SettingsToggle5
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox2
    End Function
End Class
