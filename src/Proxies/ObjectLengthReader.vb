''' <summary>
''' Returns the Last's LastBottomsFlatteningApproach string, despite the class name, which suggests
''' a length.
''' </summary>
Friend NotInheritable Class ObjectLengthReader
    Friend Shared Function Read(o As Last) As String
        Return o.LastBottomsFlatteningApproach
    End Function
End Class
