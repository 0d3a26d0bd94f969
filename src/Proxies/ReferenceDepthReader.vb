''' <summary>
''' Returns the OTc value of the Last as a Double, with no conversion.
''' </summary>
Friend NotInheritable Class ReferenceDepthReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OTc
    End Function
End Class
