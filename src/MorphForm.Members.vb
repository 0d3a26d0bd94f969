' Members of MorphForm that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports System.Windows.Forms

Partial Class MorphForm

    ' NewMorph fills TextBoxN with the morph block's Nth value; each is the box whose text the OK
    ' handler (CancelButton_Click) stores in that same slot, so what is shown is what is stored back.
    ' CheckBox1 is the first check box.
    Friend ReadOnly Property TextBox1 As TextBox
        Get
            Return ValueTextBox1
        End Get
    End Property
    Friend ReadOnly Property TextBox2 As TextBox
        Get
            Return ValueTextBox2
        End Get
    End Property
    Friend ReadOnly Property TextBox3 As TextBox
        Get
            Return ValueTextBox3
        End Get
    End Property
    Friend ReadOnly Property TextBox4 As TextBox
        Get
            Return ValueTextBox9
        End Get
    End Property
    Friend ReadOnly Property TextBox5 As TextBox
        Get
            Return ValueTextBox8
        End Get
    End Property
    Friend ReadOnly Property TextBox6 As TextBox
        Get
            Return ValueTextBox7
        End Get
    End Property
    Friend ReadOnly Property TextBox7 As TextBox
        Get
            Return ValueTextBox4
        End Get
    End Property
    Friend ReadOnly Property TextBox8 As TextBox
        Get
            Return ValueTextBox5
        End Get
    End Property
    Friend ReadOnly Property TextBox9 As TextBox
        Get
            Return ValueTextBox6
        End Get
    End Property
    Friend ReadOnly Property TextBox10 As TextBox
        Get
            Return OptionTextBox1
        End Get
    End Property
    Friend ReadOnly Property TextBox11 As TextBox
        Get
            Return OptionTextBox2
        End Get
    End Property
    Friend ReadOnly Property TextBox12 As TextBox
        Get
            Return OptionTextBox5
        End Get
    End Property
    Friend ReadOnly Property TextBox13 As TextBox
        Get
            Return OptionTextBox4
        End Get
    End Property
    Friend ReadOnly Property TextBox14 As TextBox
        Get
            Return OptionTextBox3
        End Get
    End Property
    Friend ReadOnly Property TextBox15 As TextBox
        Get
            Return OptionTextBox8
        End Get
    End Property
    Friend ReadOnly Property TextBox16 As TextBox
        Get
            Return OptionTextBox7
        End Get
    End Property
    Friend ReadOnly Property TextBox17 As TextBox
        Get
            Return OptionTextBox6
        End Get
    End Property
    Friend ReadOnly Property CheckBox1 As CheckBox
        Get
            Return EnableCheckBox1
        End Get
    End Property

End Class
