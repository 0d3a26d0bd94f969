Friend NotInheritable Class bpo
    ''' <summary>
    ''' Returns the Foot held in the plug-in's ForefootPrototype property.
    ''' </summary>
    Friend Shared Function ybo(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootPrototype
    End Function
End Class
