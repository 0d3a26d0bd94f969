''' <summary>
''' Get, GetFoot and GetValue all return the plug-in's ForefootActive Foot, so each hands back the
''' same object.
''' </summary>
Friend NotInheritable Class FootSettingsSource
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetFoot(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
End Class
