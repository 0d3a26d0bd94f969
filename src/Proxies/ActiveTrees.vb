''' <summary>
''' The read-only shared At property returns BrariRex.BrariRexPlugIn.Instance, read anew on every
''' access.
''' </summary>
Friend NotInheritable Class ActiveTrees
    Friend Shared ReadOnly Property At As BrariRex.BrariRexPlugIn
        Get
            Return BrariRex.BrariRexPlugIn.Instance
        End Get
    End Property
End Class
