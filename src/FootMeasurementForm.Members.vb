' Members of FootMeasurementForm that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports System.Windows.Forms

Partial Class FootMeasurementForm
    ' Feet: the import form's names for the measure boxes and the arch-type choices.
    Friend ReadOnly Property Measurement1Label As TextBox
        Get
            ' Each property returns the form's own control, not a copy, so a caller that writes
            ' Text through it changes what the form shows. The numbering follows the measures, not
            ' the box names.
            Return ValueBox1
        End Get
    End Property
    Friend ReadOnly Property Measurement2Label As TextBox
        Get
            Return ValueBox2
        End Get
    End Property
    Friend ReadOnly Property Measurement3Label As TextBox
        Get
            Return ValueBox3
        End Get
    End Property
    Friend ReadOnly Property Measurement4Label As TextBox
        Get
            Return ValueBox4
        End Get
    End Property
    Friend ReadOnly Property Measurement5Label As TextBox
        Get
            Return ValueBox5
        End Get
    End Property
    Friend ReadOnly Property Measurement6Label As TextBox
        Get
            ' Measures 1 to 6 read the box with the same number.
            Return ValueBox6
        End Get
    End Property
    Friend ReadOnly Property Measurement7Label As TextBox
        Get
            ' From here the numbers differ. Measures 7 to 10 read boxes 10, 9, 7 and 8 in that
            ' order, so a measure follows its box if the boxes are renumbered.
            Return ValueBox10
        End Get
    End Property
    Friend ReadOnly Property Measurement8Label As TextBox
        Get
            Return ValueBox9
        End Get
    End Property
    Friend ReadOnly Property Measurement9Label As TextBox
        Get
            Return ValueBox7
        End Get
    End Property
    Friend ReadOnly Property Measurement10Label As TextBox
        Get
            Return ValueBox8
        End Get
    End Property
    Friend ReadOnly Property Measurement11Label As TextBox
        Get
            ' Measures 11 and 12 swap boxes 12 and 11, while measures 13 to 17 keep their own
            ' numbers.
            Return ValueBox12
        End Get
    End Property
    Friend ReadOnly Property Measurement12Label As TextBox
        Get
            Return ValueBox11
        End Get
    End Property
    Friend ReadOnly Property Measurement13Label As TextBox
        Get
            Return ValueBox13
        End Get
    End Property
    Friend ReadOnly Property Measurement14Label As TextBox
        Get
            Return ValueBox14
        End Get
    End Property
    Friend ReadOnly Property Measurement15Label As TextBox
        Get
            Return ValueBox15
        End Get
    End Property
    Friend ReadOnly Property Measurement16Label As TextBox
        Get
            Return ValueBox16
        End Get
    End Property
    Friend ReadOnly Property Measurement17Label As TextBox
        Get
            Return ValueBox17
        End Get
    End Property
    Friend ReadOnly Property Measurement18Label As TextBox
        Get
            ' Measures 18, 19 and 20 take boxes 19, 20 and 18, so each is moved along by one.
            Return ValueBox19
        End Get
    End Property
    Friend ReadOnly Property Measurement19Label As TextBox
        Get
            Return ValueBox20
        End Get
    End Property
    Friend ReadOnly Property Measurement20Label As TextBox
        Get
            Return ValueBox18
        End Get
    End Property
    Friend ReadOnly Property Category1Radio As RadioButton
        Get
            ' The arch-type choices are shifted by one. Category 1 is the fourth radio button, and
            ' categories 2 to 4 are buttons 1 to 3.
            Return ChoiceRadio4
        End Get
    End Property
    Friend ReadOnly Property Category2Radio As RadioButton
        Get
            Return ChoiceRadio1
        End Get
    End Property
    Friend ReadOnly Property Category3Radio As RadioButton
        Get
            Return ChoiceRadio2
        End Get
    End Property
    Friend ReadOnly Property Category4Radio As RadioButton
        Get
            Return ChoiceRadio3
        End Get
    End Property
End Class
