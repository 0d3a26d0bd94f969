Friend NotInheritable Class bpb
    ''' <summary>
    ''' Returns the panel's ValueBox15, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yao(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox15
    End Function
End Class
