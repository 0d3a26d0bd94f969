''' <summary>
''' uxl stores the product id on a DeactivateModel by assigning its ProductId.
''' </summary>
Friend NotInheritable Class KeyModelIndexSetter
    Friend Shared Sub uxl(model As SKM.V3.Models.DeactivateModel, productId As Integer)
        model.ProductId = productId
    End Sub
End Class

