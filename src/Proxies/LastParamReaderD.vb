''' <summary>
''' Reads ThymbolHeadDepth; LastParamSetterD is the matching writer.
''' </summary>
Friend NotInheritable Class LastParamReaderD
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.ThymbolHeadDepth
    End Function
End Class
