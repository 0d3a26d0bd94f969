Friend NotInheritable Class bpd
    ''' <summary>
    ''' Returns the panel's ValueBox17, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yas(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox17
    End Function
End Class
