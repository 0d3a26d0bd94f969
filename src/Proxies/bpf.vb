Friend NotInheritable Class bpf
    ''' <summary>
    ''' Returns the panel's ValueBox19, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yaw(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox19
    End Function
End Class
