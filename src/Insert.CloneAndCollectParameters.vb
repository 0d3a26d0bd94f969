Imports System.Reflection
Imports BrariRex.T_Pad

Partial Public Class Insert
#Region "Standard Methods"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Clone this insert
    ''' </summary>
    ''' <returns>Clone of this Insert</returns>
    Public Function Clone() As Insert
        ' MemberwiseClone makes a shallow copy, so reference members such as the
        ' curve and brep fields are shared between the clone and this insert.
        Return MemberwiseClone()
    End Function

    ''' <summary>
    ''' Copy important properties to this from src
    ''' </summary>
    ''' <param name="src">Where to copy from</param>
    Public Sub Create(src As Insert)
        Dim properties() As PropertyInfo = src.GetType().GetProperties()

        ' Copy defined properties
        Dim i As Integer = 0
        Do While (i < properties.Length)
            Dim pi As PropertyInfo = properties(i)
            Dim var As Object = CallByName(src, pi.Name, CallType.Get)

            ' Names come from src's runtime type, so this insert must expose a settable property
            ' of each name, and reference values end up shared with src.
            CallByName(Me, pi.Name, CallType.Set, var)

            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Read parameters of this insert
    ''' </summary>
    ''' <param name="ParameterOutputList">Parameters in a list[string] (by reference), every entry is a line in csv</param>
    ''' <remarks>
    ''' Single entry from csv-export
    ''' </remarks>
    Public Sub CollectInsertParameters(ByRef ParameterOutputList As List(Of String))
        Dim properties() As PropertyInfo = Me.GetType().GetProperties()
        Dim obj As Object

        ' Copy defined properties
        Dim i As Integer = 0
        Do While (i < properties.Length)
            Dim pi As PropertyInfo = properties(i)
            obj = CallByName(Me, pi.Name, CallType.Get)
            CallByName(Me, pi.Name, CallType.Set, obj)

            ' Only String, Integer, Double and Boolean values get a line; a property holding
            ' Nothing matches no case and is left out.
            Select Case True
                Case TypeOf obj Is String
                    Dim objStr As String = TryCast(obj, String)
                    ParameterOutputList.Add(pi.Name + _CSVS + objStr)
                Case TypeOf obj Is Integer
                    Dim objInt As Integer = DirectCast(obj, Integer)
                    ParameterOutputList.Add(pi.Name + _CSVS + objInt.ToString)
                Case TypeOf obj Is Double
                    Dim objDbl As Double = DirectCast(obj, Double)
                    ' ToString uses the current culture, so the decimal separator can vary between
                    ' machines.
                    ParameterOutputList.Add(pi.Name + _CSVS + objDbl.ToString)
                Case TypeOf obj Is Boolean
                    Dim objBool As Boolean = DirectCast(obj, Boolean)
                    ParameterOutputList.Add(pi.Name + _CSVS + FromBool(objBool))
            End Select

            i += 1
        Loop

    End Sub
#End Region
End Class
