''' <summary>
''' GetValue returns the insert's SandalGrooveStyle string unchanged.
''' </summary>
Friend NotInheritable Class DesignCodeAccessor
    Friend Shared Function GetValue(o As Insert) As String
        Return o.SandalGrooveStyle
    End Function
End Class
