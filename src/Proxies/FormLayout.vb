''' <summary>
''' Calls the PrintPrepForm's BuildLayout, giving a static entry point into its layout build.
''' </summary>
Friend NotInheritable Class FormLayout
    Friend Shared Sub Apply(ByVal f As PrintPrepForm)
        f.BuildLayout()
    End Sub
End Class
