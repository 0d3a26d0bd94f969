''' <summary>
''' Twenty classes map a number to one value box on a FootMeasurementForm:
''' MeasurementFieldNN.GetControl returns the form's ValueBoxNN. The number in the class name always
''' matches the box number, from 01 to 20, but only the class name carries a leading zero, so
''' MeasurementField07 returns ValueBox7. Because the return type is only Control, a caller can use
''' members of the Control base such as Text without a cast, and needs a cast for anything more
''' specific.
''' </summary>
Friend NotInheritable Class MeasurementField01
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox1
    End Function
End Class
''' <summary>
''' The box is read from the form that is passed in, so a form from MeasurementFormFactory.Create
''' works as input.
''' </summary>
Friend NotInheritable Class MeasurementField02
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox2
    End Function
End Class
Friend NotInheritable Class MeasurementField03
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox3
    End Function
End Class
Friend NotInheritable Class MeasurementField04
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox4
    End Function
End Class
''' <summary>
''' A Nothing form fails at the member access, in this class as in every other field class.
''' </summary>
Friend NotInheritable Class MeasurementField05
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox5
    End Function
End Class
Friend NotInheritable Class MeasurementField06
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox6
    End Function
End Class
Friend NotInheritable Class MeasurementField07
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox7
    End Function
End Class
Friend NotInheritable Class MeasurementField08
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox8
    End Function
End Class
Friend NotInheritable Class MeasurementField09
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox9
    End Function
End Class
''' <summary>
''' Two-digit box numbers start here, with ValueBox10 for MeasurementField10.
''' </summary>
Friend NotInheritable Class MeasurementField10
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox10
    End Function
End Class
Friend NotInheritable Class MeasurementField11
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox11
    End Function
End Class
Friend NotInheritable Class MeasurementField12
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox12
    End Function
End Class
Friend NotInheritable Class MeasurementField13
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox13
    End Function
End Class
Friend NotInheritable Class MeasurementField14
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox14
    End Function
End Class
''' <summary>
''' Reading a box does not create it, so the form must already hold its controls.
''' </summary>
Friend NotInheritable Class MeasurementField15
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox15
    End Function
End Class
Friend NotInheritable Class MeasurementField16
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox16
    End Function
End Class
Friend NotInheritable Class MeasurementField17
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox17
    End Function
End Class
Friend NotInheritable Class MeasurementField18
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox18
    End Function
End Class
Friend NotInheritable Class MeasurementField19
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox19
    End Function
End Class
''' <summary>
''' This is the last of the set, and ValueBox20 is the highest box any class here returns.
''' </summary>
Friend NotInheritable Class MeasurementField20
    Friend Shared Function GetControl(form As FootMeasurementForm) As System.Windows.Forms.Control
        Return form.ValueBox20
    End Function
End Class
