Friend NotInheritable Class bpe
    ''' <summary>
    ''' Returns the panel's ValueBox18, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yau(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox18
    End Function
End Class
