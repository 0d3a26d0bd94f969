''' <summary>
''' Returns the OptionCheck2 check box from the given panel.
''' </summary>
Friend NotInheritable Class MorphOptionTwoControl
    Friend Shared Function GetCheckBox(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck2
    End Function
End Class

