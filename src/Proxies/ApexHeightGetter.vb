''' <summary>
''' Invoke returns the Insert's ApexHeight; ApexHeightSetter.Invoke writes that member.
''' </summary>
Friend NotInheritable Class ApexHeightGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.ApexHeight
    End Function
End Class
