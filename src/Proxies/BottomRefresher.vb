Friend NotInheritable Class BottomRefresher
    Friend Shared Sub Refresh(o As Bottom)
        o.RecalculateSupportLinearMultipliers()
    End Sub
End Class
