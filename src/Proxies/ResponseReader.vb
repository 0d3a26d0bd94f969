''' <summary>
''' Extracts the ResultType from an SKM BasicResult through the method uxt.
''' </summary>
Friend NotInheritable Class ResponseReader
    Friend Shared Function uxt(response As SKM.V3.Models.BasicResult) As SKM.V3.Models.ResultType
        Return response.Result
    End Function
End Class

