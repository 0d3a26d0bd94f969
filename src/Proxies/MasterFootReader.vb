''' <summary>
''' Returns the plug-in's ForefootPrototype, typed as Foot.
''' </summary>
Friend NotInheritable Class MasterFootReader
    Friend Shared Function GetMasterFoot(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootPrototype
    End Function
End Class
