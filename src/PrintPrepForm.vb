Partial Class PrintPrepForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public Sub New()
        FormLayout.Apply(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped during finalization; the container may be Nothing.
            If disposing AndAlso PrintPrepComponents IsNot Nothing Then
                PrintPrepComponents.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still released if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
