''' <summary>
''' Returns _radioButton1; letters O to Q map to radio buttons 1 to 3.
''' </summary>
Friend NotInheritable Class FormControlO
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.RadioButton
        Return f._radioButton1
    End Function
End Class
