''' <summary>
''' Returns the panel's StatusLabel1 as a Label, with no check or conversion.
''' </summary>
Friend NotInheritable Class PanelLabelReader
    Friend Shared Function GetLabel(p As BrariRexPanel) As Label
        Return p.StatusLabel1
    End Function
End Class
