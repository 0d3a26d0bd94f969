''' <summary>
''' Returns the panel held in the plug-in's m_UserControl field.
''' </summary>
Friend NotInheritable Class CommandPanelLookup
    Friend Shared Function Find(ByVal p As BrariRex.BrariRexPlugIn) As BrariRexPanel
        Return p.m_UserControl
    End Function
End Class
