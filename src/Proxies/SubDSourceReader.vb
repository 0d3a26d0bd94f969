''' <summary>
''' Returns the Insert's InsertTopSubD, the member SubDWriter assigns.
''' </summary>
Friend NotInheritable Class SubDSourceReader
    Friend Shared Function GetSubD(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubD
    End Function
End Class
