''' <summary>
''' Returns the OptionCheck6 check box from the given panel.
''' </summary>
Friend NotInheritable Class MorphOptionSixControl
    Friend Shared Function GetCheckBox(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck6
    End Function
End Class

