Friend NotInheritable Class bph
    ''' <summary>
    ''' Returns the panel's ValueBox21, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yba(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox21
    End Function
End Class
