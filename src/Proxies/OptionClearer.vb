''' <summary>
''' Wipes a Rhino getter's command options so they can be added again without duplicates.
''' </summary>
Friend NotInheritable Class OptionClearer
    Friend Shared Sub Invoke(g As Rhino.Input.Custom.GetBaseClass)
        g.ClearCommandOptions()
    End Sub
End Class
