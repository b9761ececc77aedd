' Working replacement for the ExifWorks library: opens an image from a path, takes a caption as
' its Description, and saves the image with the caption in the EXIF ImageDescription tag (0x010E)
' of a JPEG (an APP1 "Exif" segment written after the start-of-image marker).
Imports System.IO
Imports System.Drawing.Imaging

Namespace Global

    Public Class ExifWorks
        Implements IDisposable

        Private ReadOnly image As Bitmap
        Public Property Description As String = ""

        Public Sub New(ByVal fileName As String)
            Using stream As New MemoryStream(File.ReadAllBytes(fileName))
                image = New Bitmap(stream)
            End Using
        End Sub

        Public Sub SaveAs(ByVal fileName As String, ByVal format As ImageFormat)
            If Not format.Equals(ImageFormat.Jpeg) Then
                image.Save(fileName, format)
                Exit Sub
            End If
            Dim jpeg As Byte()
            Using stream As New MemoryStream()
                image.Save(stream, ImageFormat.Jpeg)
                jpeg = stream.ToArray()
            End Using
            Using output As New FileStream(fileName, FileMode.Create)
                output.Write(jpeg, 0, 2)
                Dim segment As Byte() = ExifSegment(Description)
                output.Write(segment, 0, segment.Length)
                ' Keep every other segment but an older Exif APP1.
                Dim p As Integer = 2
                While p + 4 <= jpeg.Length AndAlso jpeg(p) = &HFF AndAlso jpeg(p + 1) <> &HDA
                    Dim length As Integer = jpeg(p + 2) * 256 + jpeg(p + 3)
                    If Not (jpeg(p + 1) = &HE1 AndAlso jpeg(p + 4) = Asc("E"c)) Then output.Write(jpeg, p, length + 2)
                    p += length + 2
                End While
                output.Write(jpeg, p, jpeg.Length - p)
            End Using
        End Sub

        ' APP1: "Exif\0\0", then a little-endian TIFF header and one IFD holding ImageDescription.
        Private Shared Function ExifSegment(ByVal text As String) As Byte()
            Dim ascii As Byte() = System.Text.Encoding.UTF8.GetBytes(text & ChrW(0))
            Dim tiff As New MemoryStream()
            Using w As New BinaryWriter(tiff)
                w.Write(New Byte() {&H49, &H49, &H2A, 0}) : w.Write(8I)
                w.Write(CShort(1))
                w.Write(CShort(&H10E)) : w.Write(CShort(2)) : w.Write(ascii.Length)
                If ascii.Length <= 4 Then
                    Dim inline(3) As Byte
                    Array.Copy(ascii, inline, ascii.Length)
                    w.Write(inline)
                Else
                    w.Write(26I)
                End If
                w.Write(0I)
                If ascii.Length > 4 Then w.Write(ascii)
            End Using
            Dim body As Byte() = tiff.ToArray()
            Dim length As Integer = body.Length + 8
            Dim segment As New List(Of Byte) From {&HFF, &HE1, CByte(length \ 256), CByte(length Mod 256)}
            segment.AddRange(System.Text.Encoding.ASCII.GetBytes("Exif"))
            segment.AddRange(New Byte() {0, 0})
            segment.AddRange(body)
            Return segment.ToArray()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            image.Dispose()
        End Sub
    End Class

End Namespace
