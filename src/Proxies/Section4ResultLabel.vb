''' <summary>
''' Gives callers the _label7 Label control of a MainForm.
''' </summary>
Friend NotInheritable Class Section4ResultLabel
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label7
    End Function
End Class
