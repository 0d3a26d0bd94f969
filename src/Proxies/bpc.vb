Friend NotInheritable Class bpc
    Friend Shared Function yaq(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox17
    End Function
End Class
