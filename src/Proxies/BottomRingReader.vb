Friend NotInheritable Class BottomRingReader
    ''' <summary>
    ''' Reads the CLb NurbsCurve from a Last, not from a Bottom.
    ''' </summary>
    Friend Shared Function Read(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLb
    End Function
End Class
