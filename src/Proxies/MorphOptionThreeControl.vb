''' <summary>
''' Returns the OptionCheck3 check box from the given panel.
''' </summary>
Friend NotInheritable Class MorphOptionThreeControl
    Friend Shared Function GetCheckBox(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck3
    End Function
End Class

