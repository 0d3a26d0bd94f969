Friend NotInheritable Class BottomSource
    ''' <summary>
    ''' Returns the plugin's SupportActiveBackup, the same member that BottomSourceReader reads.
    ''' </summary>
    Friend Shared Function GetSource(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.SupportActiveBackup
    End Function
End Class
