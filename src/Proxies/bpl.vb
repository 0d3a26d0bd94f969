Friend NotInheritable Class bpl
    ''' <summary>
    ''' Returns the panel's ValueBox26, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function ybi(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox26
    End Function
End Class
