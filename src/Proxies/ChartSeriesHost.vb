''' <summary>
''' Returns the _cacheLevelCombo ComboBox of the given MainForm.
''' </summary>
Friend NotInheritable Class ChartSeriesHost
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.ComboBox
        Return f._cacheLevelCombo
    End Function
End Class
