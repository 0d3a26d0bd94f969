''' <summary>
''' Returns the Bottom held in the plug-in's SupportActiveBackup property.
''' </summary>
Friend NotInheritable Class ShapeParameterBackup
    Friend Shared Function GetBackup(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.SupportActiveBackup
    End Function
End Class
