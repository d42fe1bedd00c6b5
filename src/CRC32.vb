' Computes the reflected CRC-32 of a stream's bytes. The constructor builds a 256-entry lookup
' table; the Stream overload rewinds and folds each byte into a running register through it, and
' the length overload first buffers at most lenght bytes.
Imports System.IO

Public Class CRC32
    Private crc32Table As Integer()
    Const BUFFER_SIZE As Integer = 1024

    ''' <summary>
    ''' Loops because Read may return fewer bytes than asked; stops at lenght bytes or end of
    ''' stream.
    ''' </summary>
    Public Function GetCrc32(ByRef stream As System.IO.Stream, lenght As Long) As Integer
        stream.Seek(0, SeekOrigin.Begin)
        Dim byteInfo(0 To lenght - 1) As Byte
        Dim count As Integer = 0
        Dim read As Integer
        Do
            read = stream.Read(byteInfo, count, byteInfo.Length - count)
            count += read
        Loop While read > 0 AndAlso count < byteInfo.Length
        Return GetCrc32(New MemoryStream(byteInfo, 0, count))
    End Function

    Public Function GetCrc32(stream As Stream) As Integer
        stream.Seek(0, SeekOrigin.Begin)
        Dim crc32Result As Integer = &HFFFFFFFF
        Dim buffer(BUFFER_SIZE) As Byte
        Dim count As Integer = stream.Read(buffer, 0, BUFFER_SIZE)
        Dim i As Integer
        Dim iLookup As Integer
        Dim tBuffer As Integer
        Do While (count > 0)
            For i = 0 To count - 1
                tBuffer = buffer(i)
                iLookup = (crc32Result And &HFF) Xor tBuffer
                ' Logical shift right by 8; the masks keep the division exact and drop sign bits.
                crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
                crc32Result = crc32Result Xor crc32Table(iLookup)
            Next i
            count = stream.Read(buffer, 0, BUFFER_SIZE)
        Loop
        ' Final inversion: empty input leaves the register at all ones, giving 0.
        Return (Not (crc32Result))
    End Function

    Sub New()
        Dim dwPolynomial As Integer = &HEDB88320
        Dim dwCrc As Integer

        crc32Table = New Integer(256) {}
        For i = 0 To 255 Step 1
            dwCrc = i
            For j = 8 To 1 Step -1
                If (dwCrc And 1) Then
                    ' Shift right one bit, XORing in the reversed polynomial when the dropped bit
                    ' was 1.
                    dwCrc = ((dwCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                    dwCrc = dwCrc Xor dwPolynomial
                Else
                    dwCrc = ((dwCrc And &HFFFFFFFE) \ 2) And &H7FFFFFFF
                End If
            Next j
            crc32Table(i) = dwCrc
        Next i
    End Sub
End Class
