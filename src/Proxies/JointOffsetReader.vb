Friend NotInheritable Class JointOffsetReader
    ''' <summary>
    ''' Returns RailGuideEdgeLengthCommonForAllSizes from the given Last through the method wro.
    ''' </summary>
    Friend Shared Function wro(o As Last) As Double
        Return o.RailGuideEdgeLengthCommonForAllSizes
    End Function
End Class
