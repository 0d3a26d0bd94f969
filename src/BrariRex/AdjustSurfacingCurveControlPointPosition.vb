' Lets the user edit four settings on the plug-in's current Last object in a fixed order: the
' first control point index, its offset, the second control point index and its offset. Each
' prompt offers the stored value as its default and writes the answer back at once. Cancelling a
' later prompt therefore returns Cancel but keeps the values already accepted.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input

Namespace BrariRex
    Public Class AdjustSurfacingCurveControlPointPosition
        Inherits Command

        ''' <summary>
        ''' Set by each constructor call, so Instance returns the most recently built command
        ''' object.
        ''' </summary>
        Private Shared m_instance As AdjustSurfacingCurveControlPointPosition

        Public Sub New()
            m_instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As AdjustSurfacingCurveControlPointPosition
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "AdjustSurfacingCurveControlPointPosition"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result
            If Not BrariRexPlugIn.Instance.CheckLicense() Then
                BrariRexPlugIn.Instance.Preview()
                Return Result.Failure
            End If

            Dim currentLast As Last = BrariRexPlugIn.Instance.CurrentLast
            Dim value As Double

            value = currentLast.FirstControlPointIndex
            If RhinoGet.GetNumber("First control point index", False, value) <> Result.Success Then Return Result.Cancel
            ' CInt rounds to the nearest whole number and sends halves to the even neighbour, so
            ' 2.5 becomes 2 and 3.5 becomes 4.
            currentLast.FirstControlPointIndex = CInt(value)

            value = currentLast.FirstControlPointOffset
            ' Both offset prompts use the same text; only their order shows which index each
            ' belongs to.
            If RhinoGet.GetNumber("Offset", False, value) <> Result.Success Then Return Result.Cancel
            currentLast.FirstControlPointOffset = value

            value = currentLast.SecondControlPointIndex
            If RhinoGet.GetNumber("Second control point index", False, value) <> Result.Success Then Return Result.Cancel
            currentLast.SecondControlPointIndex = CInt(value)

            value = currentLast.SecondControlPointOffset
            If RhinoGet.GetNumber("Offset", False, value) <> Result.Success Then Return Result.Cancel
            currentLast.SecondControlPointOffset = value

            Return Result.Success
        End Function
    End Class
End Namespace
