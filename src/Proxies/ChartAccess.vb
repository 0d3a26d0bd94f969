''' <summary>
''' Returns the Label held in the given panel's StatusLabel1 member.
''' </summary>
Friend NotInheritable Class ChartAccess
    Friend Shared Function GetChart(p As BrariRexPanel) As Label
        Return p.StatusLabel1
    End Function
End Class
