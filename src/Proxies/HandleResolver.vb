''' <summary>
''' Returns the BrariRexPanel's OptionCheck7 check box so callers can read or set it.
''' </summary>
Friend NotInheritable Class HandleResolver
    Friend Shared Function GetControl(p As BrariRexPanel) As CheckBox
        Return p.OptionCheck7
    End Function
End Class

