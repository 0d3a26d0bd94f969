Friend NotInheritable Class bph
    Friend Shared Function yba(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox22
    End Function
End Class
