' Copies and exports the public properties of Last by reflection. Clone makes a shallow copy.
' Create and CreateViaJSon read each public property of a source object by name and set the
' same-named property on this instance. CollectLastParameters appends "Name=value" text to the
' caller's list for string, integer, double and boolean values.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Partial Public Class Last

    Public Function Clone() As Last
        ' The copy is shallow, so reference-type fields stay shared with the original.
        Return DirectCast(Me.MemberwiseClone(), Last)
    End Function

    Public Sub Create(src As Last)
        Dim props() As System.Reflection.PropertyInfo = src.GetType().GetProperties()
        Dim i As Integer
        For i = 0 To props.Length - 1
            Dim prop As System.Reflection.PropertyInfo = props(i)
            Dim propval As Object = CallByName(src, prop.Name, CallType.Get)
            CallByName(Me, prop.Name, CallType.Set, propval)
        Next i
    End Sub
    Public Sub CreateViaJSon(src As Object)
        Dim props() As System.Reflection.PropertyInfo = src.GetType().GetProperties()
        Dim i As Integer
        For i = 0 To props.Length - 1
            Dim prop As System.Reflection.PropertyInfo = props(i)
            Dim propval As Object = CallByName(src, prop.Name, CallType.Get)
            ' Any source property without a same-named settable property on Last makes CallByName
            ' fail.
            CallByName(Me, prop.Name, CallType.Set, propval)
        Next i
    End Sub
    Public Sub CollectLastParameters(ByRef ParameterOutputList As List(Of String))
        Dim props() As System.Reflection.PropertyInfo = Me.GetType().GetProperties()
        Dim i As Integer
        Dim value As Object
        For i = 0 To props.Length - 1
            Dim prop As System.Reflection.PropertyInfo = props(i)
            value = CallByName(Me, prop.Name, CallType.Get)
            CallByName(Me, prop.Name, CallType.Set, value)
            Dim sValue As String = TryCast(value, String)
            Dim v As Boolean = sValue IsNot Nothing
            If v Then
                ' A string property Name holding "A" gives "Name=A". Values of other types add
                ' nothing.
                ParameterOutputList.Add(prop.Name + "=" + sValue)
            End If
            If TypeOf value Is Integer Then
                Dim iValue As Integer = DirectCast(value, Integer)
                ParameterOutputList.Add(prop.Name + "=" + iValue.ToString())
            End If
            If TypeOf value Is Double Then
                Dim dValue As Double = DirectCast(value, Double)
                ' Double.ToString uses the current culture, so the decimal separator can differ
                ' between machines.
                ParameterOutputList.Add(prop.Name + "=" + dValue.ToString())
            End If
            If TypeOf value Is Boolean Then
                Dim bValue As Boolean = DirectCast(value, Boolean)
                ParameterOutputList.Add(prop.Name + "=" + bValue.ToString())
            End If
        Next i
    End Sub
End Class
