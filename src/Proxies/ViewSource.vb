''' <summary>
''' Returns ForefootPrototype, a Foot, from the plug-in's shared Instance.
''' </summary>
Friend NotInheritable Class ViewSource
    Friend Shared Function GetFoot() As Foot
        Return BrariRex.BrariRexPlugIn.Instance.ForefootPrototype
    End Function
End Class
