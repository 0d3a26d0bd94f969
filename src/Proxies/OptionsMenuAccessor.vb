''' <summary>
''' Gives callers the panel's ContextMenu1 strip to read or change its items.
''' </summary>
Friend NotInheritable Class OptionsMenuAccessor
    Friend Shared Function GetMenu(p As BrariRexPanel) As ContextMenuStrip
        Return p.ContextMenu1
    End Function
End Class

