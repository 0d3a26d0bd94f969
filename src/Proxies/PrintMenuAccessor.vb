''' <summary>
''' Returns the panel's ContextMenu2 as a WinForms ContextMenuStrip.
''' </summary>
Friend NotInheritable Class PrintMenuAccessor
    Friend Shared Function GetMenu(p As BrariRexPanel) As ContextMenuStrip
        Return p.ContextMenu2
    End Function
End Class

