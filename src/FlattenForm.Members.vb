' Members of FlattenForm that its files call and that no file declares (DESIGN.md, "Members that exist nowhere").
Partial Class FlattenForm
    ' The plug-in's persistent settings, where the form records that its values were applied.
    Private ReadOnly Property Settings As Rhino.PersistentSettings
        Get
            Return BrariRex.BrariRexPlugIn.Instance.Settings
        End Get
    End Property
End Class
