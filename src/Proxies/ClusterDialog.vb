''' <summary>
''' Calls Show on the object that EditDimensionForm.GetInstance returns; nothing is passed in.
''' </summary>
Friend NotInheritable Class ClusterDialog
    Friend Shared Sub Show()
        EditDimensionForm.GetInstance.Show()
    End Sub
End Class
