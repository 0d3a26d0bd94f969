''' <summary>
''' Read-only accessors for a Last's length and allowance Doubles. LastValueReader offers Read and
''' GetValue, both returning OverallLastLength. LastValueReader01 to 20 each return one property
''' through GetValue. Several duplicate the lettered readers; for example, LastValueReader04 reads
''' the same IntendedSockThickness as LastReaderA. Numbers 01 to 03 and 05 to 07 read properties
''' without a Sock, Space or FeatherEdge suffix.
''' </summary>
Friend NotInheritable Class LastValueReader
    Friend Shared Function Read(o As Last) As Double
        Return o.OverallLastLength
    End Function
    ''' <summary>
    ''' Same result as Read; both names exist so either call works.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallLastLength
    End Function
End Class
''' <summary>
''' Returns IntendedSockThickness, as LastReaderA does.
''' </summary>
Friend NotInheritable Class LastValueReader04
    Friend Shared Function GetValue(o As Last) As Double
        Return o.IntendedSockThickness
    End Function
End Class
''' <summary>
''' Returns AllowanceHeelWidthSock, as LastReaderB does.
''' </summary>
Friend NotInheritable Class LastValueReader08
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceHeelWidthSock
    End Function
End Class
''' <summary>
''' Returns AllowanceHeelWidthSpace, as LastReaderC does.
''' </summary>
Friend NotInheritable Class LastValueReader09
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceHeelWidthSpace
    End Function
End Class
''' <summary>
''' Returns AllowanceBallWidthSock, as LastReaderD does.
''' </summary>
Friend NotInheritable Class LastValueReader10
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallWidthSock
    End Function
End Class
''' <summary>
''' Returns AllowanceBallWidthSpace, as LastReaderE does.
''' </summary>
Friend NotInheritable Class LastValueReader11
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallWidthSpace
    End Function
End Class
''' <summary>
''' Returns AllowanceLengthSock, as LastReaderM does.
''' </summary>
Friend NotInheritable Class LastValueReader12
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceLengthSock
    End Function
End Class
''' <summary>
''' Returns AllowanceLengthAnteriorSpace, as LastReaderN does.
''' </summary>
Friend NotInheritable Class LastValueReader13
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceLengthAnteriorSpace
    End Function
End Class
''' <summary>
''' Returns AllowanceBallGirthSock, as LastReaderG does.
''' </summary>
Friend NotInheritable Class LastValueReader14
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirthSock
    End Function
End Class
''' <summary>
''' Returns AllowanceBallGirthSpace, as LastReaderH does.
''' </summary>
Friend NotInheritable Class LastValueReader15
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirthSpace
    End Function
End Class
''' <summary>
''' Returns AllowanceBallGirthFeatherEdge, as LastReaderF does.
''' </summary>
Friend NotInheritable Class LastValueReader16
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirthFeatherEdge
    End Function
End Class
''' <summary>
''' Returns AllowanceInstepGirthFillup, as LastReaderK does.
''' </summary>
Friend NotInheritable Class LastValueReader17
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthFillup
    End Function
End Class
''' <summary>
''' Returns AllowanceInstepGirthSock, as LastReaderJ does.
''' </summary>
Friend NotInheritable Class LastValueReader18
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthSock
    End Function
End Class
''' <summary>
''' Returns AllowanceInstepGirthSpace, as LastReaderL does.
''' </summary>
Friend NotInheritable Class LastValueReader19
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthSpace
    End Function
End Class
''' <summary>
''' Returns AllowanceInstepGirthFeatherEdge, as LastReaderI does.
''' </summary>
Friend NotInheritable Class LastValueReader20
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirthFeatherEdge
    End Function
End Class
''' <summary>
''' Returns AllowanceLength, not the Sock or AnteriorSpace parts.
''' </summary>
Friend NotInheritable Class LastValueReader01
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceLength
    End Function
End Class
''' <summary>
''' Returns AllowanceBallWidthPerp, as LastReaderO does.
''' </summary>
Friend NotInheritable Class LastValueReader02
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallWidthPerp
    End Function
End Class
''' <summary>
''' Returns AllowanceHeelWidth, not its Sock or Space parts.
''' </summary>
Friend NotInheritable Class LastValueReader03
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceHeelWidth
    End Function
End Class
''' <summary>
''' Returns AllowanceInstepGirth, not its suffixed parts.
''' </summary>
Friend NotInheritable Class LastValueReader05
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceInstepGirth
    End Function
End Class
''' <summary>
''' Returns AllowanceBallGirth, not its suffixed parts.
''' </summary>
Friend NotInheritable Class LastValueReader06
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirth
    End Function
End Class
''' <summary>
''' Returns WaistGirth, as LastReaderP does.
''' </summary>
Friend NotInheritable Class LastValueReader07
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class
