''' <summary>
''' Reads the Last's CASTCmpCPa Double; the DCASTCmpCPa dimension object is a separate property,
''' read by SideDimensionReader.
''' </summary>
Friend NotInheritable Class SideLengthReader
    Friend Shared Function Read(o As Last) As Double
        Return o.CASTCmpCPa
    End Function
End Class
