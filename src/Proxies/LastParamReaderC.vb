''' <summary>
''' Reads ThymbolHeadDiameter; LastParamSetterC is the matching writer.
''' </summary>
Friend NotInheritable Class LastParamReaderC
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.ThymbolHeadDiameter
    End Function
End Class
