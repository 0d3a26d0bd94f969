''' <summary>
''' Sets the plug-in's BackLine, and the matching BackLineID is not updated here.
''' </summary>
Friend NotInheritable Class MedialLineSetter
    Friend Shared Sub SetLine(p As BrariRex.BrariRexPlugIn, value As Rhino.Geometry.Line)
        p.BackLine = value
    End Sub
End Class
