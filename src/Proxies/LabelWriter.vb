''' <summary>
''' Write stores a string as a Last's LastBottomsFlatteningApproach; SetText sets a Label's Text
''' exactly as LabelTextSetter does.
''' </summary>
Friend NotInheritable Class LabelWriter
    Friend Shared Sub Write(o As Last, value As String)
        o.LastBottomsFlatteningApproach = value
    End Sub
    Friend Shared Sub SetText(c As Label, value As String)
        c.Text = value
    End Sub
End Class
