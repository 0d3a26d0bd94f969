''' <summary>
''' Four accessors into MainForm's controls. Two return check boxes, _checkBox12 and
''' _autoRefreshBox, and two return radio buttons, _radioButton15 and _radioButton16. Each returns
''' the form's own control reference, so callers read and change that control's state directly on
''' the form.
''' </summary>
Friend NotInheritable Class InsertToggle1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._checkBox12
    End Function
End Class
Friend NotInheritable Class InsertToggle2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.CheckBox
        Return f._autoRefreshBox
    End Function
End Class
Friend NotInheritable Class InsertToggle3
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton15
    End Function
End Class
Friend NotInheritable Class InsertToggle4
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton16
    End Function
End Class
