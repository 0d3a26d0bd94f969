''' <summary>
''' Nineteen classes, PanelValueBox1 through PanelValueBox19, each reach one numbered box of a
''' BrariRexPanel through a shared Invoke that returns ValueBoxN typed as
''' System.Windows.Forms.Control. For example, PanelValueBox12.Invoke returns p.ValueBox12. The
''' classes are sorted as text (1, then 10 to 19, then 2 to 9), not by number. For boxes 1 to 15,
''' the lettered PanelField classes return the same controls typed as TextBox, with the letters in
''' step: PanelFieldA gives ValueBox1 and PanelFieldO gives ValueBox15. Boxes 16 to 19 have no
''' lettered counterpart. Invoke does no null check, so passing Nothing for p throws
''' NullReferenceException.
''' </summary>
Friend NotInheritable Class PanelValueBox1
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox1
    End Function
End Class

Friend NotInheritable Class PanelValueBox10
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox10
    End Function
End Class

Friend NotInheritable Class PanelValueBox11
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox11
    End Function
End Class

Friend NotInheritable Class PanelValueBox12
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox12
    End Function
End Class

Friend NotInheritable Class PanelValueBox13
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox13
    End Function
End Class

Friend NotInheritable Class PanelValueBox14
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox14
    End Function
End Class

Friend NotInheritable Class PanelValueBox15
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox15
    End Function
End Class

Friend NotInheritable Class PanelValueBox16
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox16
    End Function
End Class

Friend NotInheritable Class PanelValueBox17
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox17
    End Function
End Class

Friend NotInheritable Class PanelValueBox18
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox18
    End Function
End Class

Friend NotInheritable Class PanelValueBox19
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox19
    End Function
End Class

Friend NotInheritable Class PanelValueBox2
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox2
    End Function
End Class

Friend NotInheritable Class PanelValueBox3
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox3
    End Function
End Class

Friend NotInheritable Class PanelValueBox4
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox4
    End Function
End Class

Friend NotInheritable Class PanelValueBox5
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox5
    End Function
End Class

Friend NotInheritable Class PanelValueBox6
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox6
    End Function
End Class

Friend NotInheritable Class PanelValueBox7
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox7
    End Function
End Class

Friend NotInheritable Class PanelValueBox8
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox8
    End Function
End Class

Friend NotInheritable Class PanelValueBox9
    Friend Shared Function Invoke(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox9
    End Function
End Class
