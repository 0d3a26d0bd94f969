''' <summary>
''' Reads ThymbolDiameter, which LastParamSetterA, LastSetter01 and LastValueSetter01 write.
''' </summary>
Friend NotInheritable Class LastParamReaderA
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.ThymbolDiameter
    End Function
End Class
