Friend NotInheritable Class ChartAccess
    Friend Shared Function GetChart(p As BrariRexPanel) As TextBox
        Return p.ValueBox1
    End Function
End Class

