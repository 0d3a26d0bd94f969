Friend NotInheritable Class bpd
    Friend Shared Function yas(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox18
    End Function
End Class
