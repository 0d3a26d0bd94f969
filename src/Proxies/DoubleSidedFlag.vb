''' <summary>
''' Returns the DetachableJoint flag of a Last as a Boolean, unchanged.
''' </summary>
Friend NotInheritable Class DoubleSidedFlag
    Friend Shared Function wrm(o As Last) As Boolean
        Return o.DetachableJoint
    End Function
End Class
