''' <summary>
''' Gives callers the _label6 Label control of a MainForm.
''' </summary>
Friend NotInheritable Class Section3ResultLabel
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label6
    End Function
End Class
