''' <summary>
''' Returns the plug-in's FrontLineID, the property that LateralLineIdSetter writes.
''' </summary>
Friend NotInheritable Class LateralLineIdGetter
    Friend Shared Function GetId(p As BrariRex.BrariRexPlugIn) As Guid
        Return p.FrontLineID
    End Function
End Class
