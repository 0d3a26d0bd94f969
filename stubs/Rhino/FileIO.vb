' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.FileIO: the plug-in's part of a document file,
' written to and read from a stream.
Imports System.IO

Namespace Rhino.FileIO

    Public Partial Class BinaryArchiveWriter
        Private ReadOnly _w As BinaryWriter

        Public Sub New(stream As Stream)
            ' Values are plain BinaryWriter data in UTF-8, not RhinoCommon's chunked 3dm archive
            ' format, so only this stub's reader reads them back.
            _w = New BinaryWriter(stream, System.Text.Encoding.UTF8)
        End Sub

        Public Property WriteErrorOccured As Boolean

        Private Sub Guard(action As Action)
            Try
                action()
                _w.Flush()
            Catch ex As IOException
                WriteErrorOccured = True
            End Try
        End Sub

        ''' <summary>
        ''' Only two Int32 values are written, with no chunk around them; false also follows any
        ''' earlier failed write, as the flag is never cleared.
        ''' </summary>
        Public Function Write3dmChunkVersion(major As Integer, minor As Integer) As Boolean
            Guard(Sub()
                      _w.Write(major)
                      _w.Write(minor)
                  End Sub)
            Return Not WriteErrorOccured
        End Function

        Public Sub WriteString(value As String)
            Guard(Sub() _w.Write(If(value, "")))
        End Sub

        Public Sub WriteInt(value As Integer)
            Guard(Sub() _w.Write(value))
        End Sub

        Public Sub WriteDouble(value As Double)
            Guard(Sub() _w.Write(value))
        End Sub

        Public Sub WriteBool(value As Boolean)
            Guard(Sub() _w.Write(value))
        End Sub

        Public Sub WriteByteArray(value As IEnumerable(Of Byte))
            Dim bytes As Byte() = If(value Is Nothing, New Byte() {}, value.ToArray())
            Guard(Sub()
                      _w.Write(bytes.Length)
                      _w.Write(bytes)
                  End Sub)
        End Sub
    End Class

    Public Partial Class BinaryArchiveReader
        Private ReadOnly _r As BinaryReader

        Public Sub New(stream As Stream)
            _r = New BinaryReader(stream, System.Text.Encoding.UTF8)
        End Sub

        Public Property ReadErrorOccured As Boolean

        ''' <summary>
        ''' After a failed read, later reads return their fallback unread; the failing read sets the
        ''' flag and rethrows.
        ''' </summary>
        Private Function Guard(Of T)(read As Func(Of T), fallback As T) As T
            If ReadErrorOccured Then Return fallback
            Try
                Return read()
            Catch ex As IOException
                ReadErrorOccured = True
                Throw
            End Try
        End Function

        Public Function AtEnd() As Boolean
            Return _r.BaseStream.Position >= _r.BaseStream.Length
        End Function

        Public Function Read3dmChunkVersion(ByRef major As Integer, ByRef minor As Integer) As Boolean
            major = Guard(Function() _r.ReadInt32(), 0)
            minor = Guard(Function() _r.ReadInt32(), 0)
            Return Not ReadErrorOccured
        End Function

        Public Function ReadString() As String
            Return Guard(Function() _r.ReadString(), "")
        End Function

        Public Function ReadInt() As Integer
            Return Guard(Function() _r.ReadInt32(), 0)
        End Function

        Public Function ReadDouble() As Double
            Return Guard(Function() _r.ReadDouble(), 0.0)
        End Function

        Public Function ReadBool() As Boolean
            Return Guard(Function() _r.ReadBoolean(), False)
        End Function

        Public Function ReadByteArray() As Byte()
            Return Guard(Function()
                             Dim n As Integer = _r.ReadInt32()
                             Dim b As Byte() = _r.ReadBytes(n)
                             If b.Length < n Then Throw New EndOfStreamException()
                             Return b
                         End Function, New Byte() {})
        End Function
    End Class

    ''' <summary>A PDF of captured views. Nothing is drawn: each page is written blank, in its captured size.</summary>
    Public Partial Class FilePdf
        Private ReadOnly _pages As New List(Of Display.ViewCaptureSettings)

        Private Sub New()
        End Sub

        Public Shared Function Create() As FilePdf
            Return New FilePdf()
        End Function

        Public Function AddPage(settings As Display.ViewCaptureSettings) As Integer
            _pages.Add(settings)
            Return _pages.Count - 1
        End Function

        Public Sub Write(filename As String)
            Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", ""}
            Dim kids As New List(Of String)
            For Each p As Display.ViewCaptureSettings In _pages
                ' A resolution of zero or less counts as 72 dpi; 1920 pixels at 300 dpi gives a
                ' 460.8 pt wide page.
                Dim dpi As Double = If(p.Resolution > 0, p.Resolution, 72)
                Dim w As String = (p.MediaSize.Width / dpi * 72).ToString("0.##", Globalization.CultureInfo.InvariantCulture)
                Dim h As String = (p.MediaSize.Height / dpi * 72).ToString("0.##", Globalization.CultureInfo.InvariantCulture)
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & w & " " & h & "] >>")
                kids.Add(objs.Count & " 0 R")
            Next
            objs(1) = "<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & kids.Count & " >>"
            Dim sb As New Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i As Integer = 0 To objs.Count - 1
                offsets.Add(sb.Length)
                sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref As Integer = sb.Length
            sb.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o As Integer In offsets
                sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            sb.Append("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            File.WriteAllText(filename, sb.ToString(), Text.Encoding.ASCII)
        End Sub
    End Class

    Public Partial Class FileReadOptions
    End Class

    Public Partial Class FileWriteOptions
    End Class

    Public Partial Class SerializationOptions
    End Class

End Namespace
