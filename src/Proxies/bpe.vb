Friend NotInheritable Class bpe
    Friend Shared Function yau(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox19
    End Function
End Class
