''' <summary>
''' Passes values ByRef to CollectBottomStyleParameters, so if that method also takes it ByRef, a
''' dictionary it replaces reaches the caller; otherwise only changes made to the existing instance
''' do.
''' </summary>
Friend NotInheritable Class ResultFiller
    Friend Shared Sub Fill(o As Bottom, ByRef values As Dictionary(Of String, Double))
        o.CollectBottomStyleParameters(values)
    End Sub
End Class
