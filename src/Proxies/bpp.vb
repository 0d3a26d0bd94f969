Friend NotInheritable Class bpp
    ''' <summary>
    ''' Returns the Last held in the plug-in's LastPrototype property.
    ''' </summary>
    Friend Shared Function ybq(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastPrototype
    End Function
End Class
