''' <summary>
''' Returns ActionButton3 from the given panel as a WinForms Button.
''' </summary>
Friend NotInheritable Class PrintButtonAccessor
    Friend Shared Function GetButton(p As BrariRexPanel) As Button
        Return p.ActionButton3
    End Function
End Class

