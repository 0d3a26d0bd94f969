''' <summary>
''' Each class exposes a shared GetControl that returns one TextBox field of a MainForm, and none of
''' them holds state. The class numbers do not track the field numbers: InputFieldAccessor04 returns
''' _textBox4, 06 through 15 return _textBox11 through _textBox20 in step, 16 returns _textBox24,
''' and 18 and 19 return _textBox22 and _textBox23. So the accessor for a given box must be found by
''' the field it returns, not by its suffix; for example, the box _textBox15 is reached through
''' InputFieldAccessor10.
''' </summary>
Friend NotInheritable Class InputFieldAccessor04
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox4
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor06
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox11
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor07
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox12
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor08
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox13
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor09
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox14
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor10
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox15
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor11
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox16
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor12
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox17
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor13
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox18
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor14
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox19
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor15
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox20
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor16
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox24
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor18
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox22
    End Function
End Class
Friend NotInheritable Class InputFieldAccessor19
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.TextBox
        Return f._textBox23
    End Function
End Class
