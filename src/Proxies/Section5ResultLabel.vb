Friend NotInheritable Class Section5ResultLabel
    ''' <summary>
    ''' Returns the form's _label8 control as a Label for callers outside the form.
    ''' </summary>
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Label
        Return f._label8
    End Function
End Class
