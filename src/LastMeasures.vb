' The measure of a last that AddToDocument (Last.AddToDocument.vb) calls as BrariRex.Read and compares with
' MeasureReader02: the medial toe corner's X offset, beside its Y offset.
Namespace BrariRex
    Friend Module LastMeasures
        Friend Function Read(l As Last) As Double
            Return l.TmxyCornerX
        End Function
    End Module
End Namespace
