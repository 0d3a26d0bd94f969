''' <summary>
''' Gives callers the _label5 Label control of a MainForm.
''' </summary>
Friend NotInheritable Class Section2ResultLabel
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label5
    End Function
End Class
