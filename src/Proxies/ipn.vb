''' <summary>
''' Assigns the passed Double to the Last's ChopToeDistanceMult, replacing the prior value.
''' </summary>
Friend NotInheritable Class ipn
    Friend Shared Sub amba(o As Last, value As Double)
        o.ChopToeDistanceMult = value
    End Sub
End Class
