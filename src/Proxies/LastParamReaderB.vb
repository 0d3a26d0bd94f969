''' <summary>
''' Reads ThymbolDepth; LastParamSetterB is the matching writer.
''' </summary>
Friend NotInheritable Class LastParamReaderB
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.ThymbolDepth
    End Function
End Class
