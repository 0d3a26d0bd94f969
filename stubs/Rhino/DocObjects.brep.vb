' Stand-in for RhinoCommon (Rhino.DocObjects): dimension style sizes and their change.
Namespace Rhino.DocObjects

    Public Partial Class DimensionStyle
        Public Property TextHeight As Double = 1
        Public Property ArrowLength As Double = 1
        Public Property LeaderArrowLength As Double = 1
        Public Property ExtensionLineExtension As Double = 1
        Public Property ExtensionLineOffset As Double = 0.5
        Public Property TextGap As Double = 0.25
    End Class

End Namespace

Namespace Rhino.DocObjects.Tables

    Public Partial Class DimStyleTable
        ''' <summary>Replaces the style with that id; False when there is none.</summary>
        Public Function Modify(newSettings As DimensionStyle, dimstyleId As Guid, quiet As Boolean) As Boolean
            Dim i As Integer = _styles.FindIndex(Function(s) s.Id = dimstyleId)
            If i < 0 Then Return False
            newSettings.Index = i
            _styles(i) = newSettings
            Return True
        End Function
    End Class

End Namespace
