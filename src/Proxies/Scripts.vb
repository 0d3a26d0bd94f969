Friend NotInheritable Class Scripts
    ' The orthotic being designed: the plug-in, which holds the active last and bottom.
    Friend Shared ReadOnly Property Ortho As BrariRex.BrariRexPlugIn
        Get
            Return BrariRex.BrariRexPlugIn.Instance
        End Get
    End Property
    Friend Shared ReadOnly Property Views As Rhino.DocObjects.Tables.ViewTable
        Get
            Return Rhino.RhinoDoc.ActiveDoc.Views
        End Get
    End Property
End Class
