''' <summary>
''' Small conversion and dictionary helpers.
''' </summary>
Friend NotInheritable Class PcCf
    ''' <summary>
    ''' Dictionary.Add throws on a duplicate or Nothing key.
    ''' </summary>
    Friend Shared Sub StringDoubleAdd(ByVal dictionary As Dictionary(Of String, Double), ByVal key As String, ByVal value As Double)
        dictionary.Add(key, value)
    End Sub
    ''' <summary>
    ''' CDbl(True) gives -1 and CDbl(False) gives 0.
    ''' </summary>
    Friend Shared Function IsTrue(ByVal value As Boolean) As Double
        Return CDbl(value)
    End Function
    ''' <summary>
    ''' Val reads only the leading number: "12.5mm" gives 12.5, "abc" gives 0.
    ''' </summary>
    Friend Shared Function StringToR8(ByVal value As String) As Double
        Return Val(value)
    End Function
    Friend Shared Function IfNothingReturnNDBL(ByVal value As Object) As Double
        Return CDbl(value)
    End Function
End Class
