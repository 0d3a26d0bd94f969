' The program's shared sources as the insert's morphed-curve add steps (Insert.AddMorphedCurves.vb) read them: the
' plug-in's document settings and the morph command's instance.
Friend NotInheritable Class MySources
    Friend Shared ReadOnly Property Instance As New MySources()

    Friend ReadOnly Property DocumentSettings As DocumentSettings
        Get
            Return BrariRex.BrariRexPlugIn.Instance.CurrentDocumentSettings
        End Get
    End Property

    Friend ReadOnly Property Morph As BrariRex.Morph
        Get
            Return BrariRex.Morph.Instance
        End Get
    End Property
End Class
