Friend NotInheritable Class bpb
    Friend Shared Function yao(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox16
    End Function
End Class
