''' <summary>
''' Create copies an existing Last via Clone; LastFactory builds a new one instead.
''' </summary>
Friend NotInheritable Class LastCreator
    Friend Shared Function Create(o As Last) As Last
        Return o.Clone()
    End Function
End Class
