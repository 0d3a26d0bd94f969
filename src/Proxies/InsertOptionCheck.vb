Friend NotInheritable Class InsertOptionCheck
    ' The insert's post under its shell: what MakeOrthotic builds under this option is a post (the
    ' outline extruded and thickened by the shell thickness, clipped at the insert depth, cut by
    ' the heel/toe flattening mode). The main form's build (MainForm.BuildDocument's InsertOptionSetter3) and
    ' the options dialog (OptionsForm.ApplySettings's InsertFlag3Setter) write it as PostShell.
    Friend Shared Function IsEnabled(o As Insert) As Boolean
        Return o.PostShell
    End Function
End Class
