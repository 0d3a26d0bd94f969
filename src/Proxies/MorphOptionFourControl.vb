''' <summary>
''' Returns the OptionCheck4 check box from the given panel.
''' </summary>
Friend NotInheritable Class MorphOptionFourControl
    Friend Shared Function GetCheckBox(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck4
    End Function
End Class

