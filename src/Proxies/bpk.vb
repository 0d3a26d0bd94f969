Friend NotInheritable Class bpk
    ''' <summary>
    ''' Returns the panel's ValueBox24, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function ybg(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox24
    End Function
End Class
