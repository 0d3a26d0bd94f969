Imports Rhino.FileIO
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class Foot
    ''' <summary>
    ''' Write stores a 1.0 chunk version, then the whole Foot serialized by BinaryFormatter as a
    ''' single byte array; Read expects exactly this order.
    ''' </summary>
    Public Function Write(ByRef archive As BinaryArchiveWriter) As Boolean
        Dim formatter As IFormatter
        Dim stream As MemoryStream
        Dim buffer As Byte()
        Dim output As Boolean = False

        Try
            ' Read accepts only major 1, minor 0, so a change to the version or layout here must
            ' be matched there.
            archive.Write3dmChunkVersion(1, 0)
            formatter = New BinaryFormatter()
            stream = New MemoryStream()
            formatter.Serialize(stream, Me)
            stream.Seek(0, SeekOrigin.Begin)
            ' ToArray copies the entire stream contents whatever the current position.
            buffer = stream.ToArray()
            archive.WriteByteArray(buffer)
            stream.Close()
            ' Result is True only when no exception occurred and the archive reports no write
            ' error.
            output = archive.WriteErrorOccured = False

        Catch ex As Exception

        End Try

        Return output

    End Function

    Public Function Read(ByRef archive As BinaryArchiveReader) As Boolean

        Dim readOK As Boolean
        Dim VersionMajor As Integer
        Dim VersionMinor As Integer
        Dim stream As MemoryStream
        Dim formatter As IFormatter
        Dim FootObject As Foot

        readOK = False
        archive.Read3dmChunkVersion(VersionMajor, VersionMinor)

        ' Any other version leaves the byte array unread and returns False.
        If VersionMajor = 1 AndAlso VersionMinor = 0 Then
            Try
                Dim buffer As Byte() = archive.ReadByteArray()
                stream = New MemoryStream(buffer)
                formatter = New BinaryFormatter()
                ' The binder is set before Deserialize so it applies while the stored types are
                ' resolved.
                formatter.Binder = New BrariRex.BrariRexPlugIn.SettingsTypeBinder()
                ' A payload of another type makes CType throw, which is caught below and yields
                ' False.
                FootObject = CType(formatter.Deserialize(stream), Foot)
                If FootObject IsNot Nothing Then
                    ' The result goes to Create on this instance instead of replacing the object.
                    Me.Create(FootObject)
                End If

                readOK = archive.ReadErrorOccured = False

            Catch ex As Exception

            End Try
        End If

        Return readOK
    End Function

End Class
