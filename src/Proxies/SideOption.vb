''' <summary>
''' Returns radio buttons from a FootMeasurementForm, one class per button. A class's number is not
''' its control's number: SideOption1 gives ChoiceRadio4, and SideOption2, 3 and 4 give
''' ChoiceRadio1, 2 and 3. Renumbering the form's radios therefore means updating this mapping
''' rather than the class names.
''' </summary>
Friend NotInheritable Class SideOption1
    Friend Shared Function GetButton(form As FootMeasurementForm) As System.Windows.Forms.RadioButton
        Return form.ChoiceRadio4
    End Function
End Class
Friend NotInheritable Class SideOption2
    Friend Shared Function GetButton(form As FootMeasurementForm) As System.Windows.Forms.RadioButton
        Return form.ChoiceRadio1
    End Function
End Class
Friend NotInheritable Class SideOption3
    Friend Shared Function GetButton(form As FootMeasurementForm) As System.Windows.Forms.RadioButton
        Return form.ChoiceRadio2
    End Function
End Class
Friend NotInheritable Class SideOption4
    Friend Shared Function GetButton(form As FootMeasurementForm) As System.Windows.Forms.RadioButton
        Return form.ChoiceRadio3
    End Function
End Class
