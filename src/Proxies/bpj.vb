Friend NotInheritable Class bpj
    ''' <summary>
    ''' Returns the panel's ValueBox23, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function ybe(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox23
    End Function
End Class
