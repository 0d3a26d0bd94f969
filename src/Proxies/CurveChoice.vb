''' <summary>
''' Two classes each return one radio button of a MainForm: CurveChoice1 gives _radioButton17,
''' CurveChoice2 gives _radioButton18.
''' </summary>
Friend NotInheritable Class CurveChoice1
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton17
    End Function
End Class
Friend NotInheritable Class CurveChoice2
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton18
    End Function
End Class
