Friend NotInheritable Class SectionWriter
    ''' <summary>
    ''' Calls SetDefaultInsertStyleParameters on the Insert; any effect on it comes from that
    ''' method.
    ''' </summary>
    Friend Shared Sub Write(o As Insert)
        o.SetDefaultInsertStyleParameters()
    End Sub
End Class
