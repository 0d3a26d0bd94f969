''' <summary>
''' Returns ToeStyleNumber, handing it to callers typed as Double.
''' </summary>
Friend NotInheritable Class LastReaderQ
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeStyleNumber
    End Function
End Class
