' The two functions Last.RunUpgrades (Last.RunUpgrades.vb) calls unqualified and no file declares: the
' settings of the active design, and whether a design's name holds a model name.
Friend Module LastUpgrades
    ''' <summary>The document settings of the design the plug-in holds active.</summary>
    Friend Function [SET](p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function

    ''' <summary>Whether name holds part anywhere (ordinal, case as given); no name holds nothing.</summary>
    Friend Function Contains(name As String, part As String) As Boolean
        Return name IsNot Nothing AndAlso name.Contains(part)
    End Function
End Module
