' Computes the standard CRC-32 of a file or stream: reflected polynomial &HEDB88320, register
' preset to all ones, result inverted. The shared constructor builds the byte table before any
' call. Each byte then costs one table lookup, an 8-bit shift and an XOR. Checksums with the top
' bit set come back as negative Integers.
Imports System.IO
Imports System.Text
Public Class CRC32

Public Const BUFFER_SIZE As Integer = 1024
Public Shared crc32Table() As Integer

Public Shared Function GetCrc32(ByVal file As String) As Integer
    Return GetCrc32(file, Encoding.Default)
End Function

Public Shared Function GetCrc32(ByVal file As String, ByVal encoding As Encoding) As Integer
    Dim fileStream As StreamReader = New StreamReader(file, encoding)
    Dim crc32Result As Integer = GetCrc32(fileStream.BaseStream)
    fileStream.Close()
    Return crc32Result
End Function

Public Shared Function GetCrc32(ByRef stream As Stream) As Integer
    Dim crc32Result As Integer = &HFFFFFFFF

    Dim buffer(BUFFER_SIZE) As Byte
    Dim readSize As Integer = BUFFER_SIZE

    Dim count As Integer = stream.Read(buffer, 0, readSize)
    Dim i As Integer
    Dim iLookup As Integer
    Do While (count > 0)
        For i = 0 To count - 1
            iLookup = (crc32Result And &HFF) Xor buffer(i)
            ' Integer has no unsigned shift, so this builds one. Clearing the low byte makes the
            ' division exact, and the mask drops the sign bits that a negative value brings in,
            ' giving a logical right shift by 8.
            crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(iLookup)
        Next i
        count = stream.Read(buffer, 0, readSize)
    Loop
    Return Not (crc32Result)
End Function

Shared Sub New()
    Dim dwPolynomial As Integer = &HEDB88320
    Dim i, j As Integer

    ReDim crc32Table(&H100)

    Dim dwCrc As Integer
    For i = 0 To 255
        dwCrc = i
        For j = 8 To 1 Step -1
            If (dwCrc And 1) Then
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
