''' <summary>
''' Formats with the current culture and keeps the decimal's scale, so 1.50D prints as 1.50, not
''' 1.5.
''' </summary>
Friend NotInheritable Class DecimalFormatter
    Friend Shared Function Format(ByVal value As Decimal) As String
        Return value.ToString()
    End Function
End Class
