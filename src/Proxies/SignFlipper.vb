' Box 4 of MaterialThicknesses (ThicknessBox7) shows the thickness that box saves into.
Friend NotInheritable Class SignFlipper
    Friend Shared Function Flip(ByVal source As Bottom) As Double
        Return source.Thickness7
    End Function
    Friend Shared Function GetLastOffset(ByVal source As Bottom) As Double
        Return source.Thickness7
    End Function
End Class
