Friend NotInheritable Class bpc
    ''' <summary>
    ''' Returns the panel's ValueBox16, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function yaq(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox16
    End Function
End Class
