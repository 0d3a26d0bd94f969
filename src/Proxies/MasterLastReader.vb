''' <summary>
''' Returns the LastPrototype held by the plug-in.
''' </summary>
Friend NotInheritable Class MasterLastReader
    Friend Shared Function GetMasterLast(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastPrototype
    End Function
End Class
