''' <summary>
''' Gives callers the _label4 Label control of a MainForm.
''' </summary>
Friend NotInheritable Class Section1ResultLabel
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label4
    End Function
End Class
