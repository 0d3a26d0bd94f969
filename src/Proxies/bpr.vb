Friend NotInheritable Class bpr
    ''' <summary>
    ''' Returns the Bottom held in the plug-in's BottomPrototype property.
    ''' </summary>
    Friend Shared Function ybu(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomPrototype
    End Function
End Class
