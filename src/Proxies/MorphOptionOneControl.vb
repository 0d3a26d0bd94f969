''' <summary>
''' Returns the OptionCheck1 check box from the given panel.
''' </summary>
Friend NotInheritable Class MorphOptionOneControl
    Friend Shared Function GetCheckBox(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck1
    End Function
End Class

