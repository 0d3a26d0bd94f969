Friend NotInheritable Class bpi
    ''' <summary>
    ''' Returns the panel's ValueBox22, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function ybc(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox22
    End Function
End Class
