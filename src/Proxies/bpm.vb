Friend NotInheritable Class bpm
    ''' <summary>
    ''' Returns the panel's ValueBox27, typed as a general Windows Forms Control.
    ''' </summary>
    Friend Shared Function ybk(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox27
    End Function
End Class
