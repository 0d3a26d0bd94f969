''' <summary>
''' Create returns the result of Clone on the given Bottom, the same as BottomCloner.Clone.
''' </summary>
Friend NotInheritable Class BottomCreator
    Friend Shared Function Create(o As Bottom) As Bottom
        Return o.Clone()
    End Function
End Class
