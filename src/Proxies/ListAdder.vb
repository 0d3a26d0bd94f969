Friend NotInheritable Class ListAdder
    Friend Shared Sub Add(items As List(Of String), item As String)
        items.Add(item)
    End Sub
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it:
    Friend Shared Sub Add(items As List(Of Integer), item As Integer)
        items.Add(item)
    End Sub
End Class
