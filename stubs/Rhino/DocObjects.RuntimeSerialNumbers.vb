' Stand-in of the host's API (RhinoCommon): the runtime serial numbers the 3D
' foot import uses to find the objects a script command made. Each object takes the next number
' when it is made.
Namespace Rhino.DocObjects
    Partial Public Class RhinoObject
        Private Shared _nextSerial As UInteger = 1
        Private ReadOnly _serial As UInteger = TakeSerial()

        Private Shared Function TakeSerial() As UInteger
            Dim serial As UInteger = _nextSerial
            _nextSerial += 1UI
            Return serial
        End Function

        Public ReadOnly Property RuntimeSerialNumber As UInteger
            Get
                Return _serial
            End Get
        End Property

        Public Shared ReadOnly Property NextRuntimeSerialNumber As UInteger
            Get
                Return _nextSerial
            End Get
        End Property
    End Class
End Namespace

Namespace Rhino.DocObjects.Tables
    Partial Public Class ObjectTable
        Public Function Find(runtimeSerialNumber As UInteger) As RhinoObject
            For Each o As RhinoObject In Me
                If o.RuntimeSerialNumber = runtimeSerialNumber Then Return o
            Next
            Return Nothing
        End Function
    End Class
End Namespace
