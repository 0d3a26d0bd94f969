''' <summary>
''' Returns the plug-in's BottomPrototype, typed as Bottom.
''' </summary>
Friend NotInheritable Class MasterBottomReader
    Friend Shared Function GetMasterBottom(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomPrototype
    End Function
End Class
