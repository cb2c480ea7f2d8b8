' Stand-in for Windows' simplified/traditional Chinese mapping behind StrConv, which Mono does not
' have (it throws PlatformNotSupportedException): compiled into the program only off Windows.
' Inside the root namespace this StrConv binds ahead of Microsoft.VisualBasic's. The two Chinese
' conversions go to OpenCC (Debian's libopencc1.1: t2s.json / s2t.json, UTF-8 in and out), piece by
' piece between the NUL characters that pad the games' names, which OpenCC would stop at; every
' other conversion is Microsoft.VisualBasic's own.
Public Module ChineseStrConv
    Private Declare Function opencc_open Lib "libopencc.so.1.1" (ByVal configFileName As String) As IntPtr
    Private Declare Function opencc_convert_utf8 Lib "libopencc.so.1.1" (ByVal opencc As IntPtr, ByVal input As Byte(), ByVal length As IntPtr) As IntPtr
    Private Declare Sub opencc_convert_utf8_free Lib "libopencc.so.1.1" (ByVal str As IntPtr)

    Public Function StrConv(ByVal str As String, ByVal Conversion As VbStrConv, Optional ByVal LocaleID As Integer = 0) As String
        Static t2s As IntPtr = opencc_open("t2s.json"), s2t As IntPtr = opencc_open("s2t.json")
        If Conversion = VbStrConv.SimplifiedChinese Then Return String.Join(vbNullChar, str.Split(vbNullChar).Select(Function(s) OpenCC(t2s, s)))
        If Conversion = VbStrConv.TraditionalChinese Then Return String.Join(vbNullChar, str.Split(vbNullChar).Select(Function(s) OpenCC(s2t, s)))
        Return Strings.StrConv(str, Conversion, LocaleID)
    End Function

    Private Function OpenCC(ByVal converter As IntPtr, ByVal s As String) As String
        If s = "" Then Return s
        Dim b = Text.Encoding.UTF8.GetBytes(s)
        Dim p = opencc_convert_utf8(converter, b, New IntPtr(b.Length))
        Dim n = 0
        Do While Runtime.InteropServices.Marshal.ReadByte(p, n) <> 0
            n += 1
        Loop
        ReDim b(n - 1)
        Runtime.InteropServices.Marshal.Copy(p, b, 0, n)
        opencc_convert_utf8_free(p)
        Return Text.Encoding.UTF8.GetString(b)
    End Function
End Module
