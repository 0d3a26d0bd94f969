Friend NotInheritable Class bpg
    ''' <summary>
    ''' Returns the panel's ValueBox20, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yay(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox20
    End Function
End Class
