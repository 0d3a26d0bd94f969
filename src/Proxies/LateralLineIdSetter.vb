''' <summary>
''' Stores the Guid in the plug-in's FrontLineID, which LateralLineIdGetter reads.
''' </summary>
Friend NotInheritable Class LateralLineIdSetter
    Friend Shared Sub SetId(p As BrariRex.BrariRexPlugIn, value As Guid)
        p.FrontLineID = value
    End Sub
End Class
