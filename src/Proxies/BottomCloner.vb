''' <summary>
''' Returns the result of Clone on the Bottom; BottomCreator.Create does the same.
''' </summary>
Friend NotInheritable Class BottomCloner
    Friend Shared Function Clone(o As Bottom) As Bottom
        Return o.Clone()
    End Function
End Class
