' Stand-in for the Chinese conversions of Visual Basic's StrConv, which Mono does not have
' (VbStrConv.SimplifiedChinese and TraditionalChinese need Windows' LCMapString and throw
' PlatformNotSupportedException): compiled into the program only off Windows. Inside the root
' namespace this StrConv binds ahead of Microsoft.VisualBasic's. Those two conversions give the
' text back unchanged; every other conversion goes to Microsoft.VisualBasic's StrConv.
Public Module StrConvStandIn
    Public Function StrConv(ByVal str As String, ByVal Conversion As VbStrConv, Optional ByVal LocaleID As Integer = 0) As String
        If (Conversion And (VbStrConv.SimplifiedChinese Or VbStrConv.TraditionalChinese)) <> 0 Then Return str
        Return Strings.StrConv(str, Conversion, LocaleID)
    End Function
End Module
