''' <summary>
''' Returns the OptionCheck5 check box from the given panel.
''' </summary>
Friend NotInheritable Class MorphOptionFiveControl
    Friend Shared Function GetCheckBox(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck5
    End Function
End Class

